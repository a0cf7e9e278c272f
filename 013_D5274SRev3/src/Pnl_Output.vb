''' <summary>
''' A WinForms panel for editing one analog current output: the output currents in microamps
''' (downscale, upscale, under range, over range, fault value), the input values mapped onto them, a
''' damping factor and the zero and span trim bounds. Choosing a preset in CB_Output_Type writes
''' fixed currents and locks their boxes, while Custom_Scale unlocks them for typing. Each box is
''' checked when it loses focus: it is parsed and bounded against OUT_I_ranges or Trim_ranges, then
''' stored through a property setter that rewrites the displayed text. Input scales go through
''' FromStringFormat and ToStringFormat, which scale by SensFamily, and through Celsius/Fahrenheit
''' conversion for TC and RTD. Initialization must run first, and _Parent must be set before
''' input-scale limits are checked.
''' </summary>
Public Class Pnl_Output
    Private DFactor As String
    Private OutputId As String
    Private UnitOfMeasure As String
    Private InLow As String = "IN"
    Private InHigh As String = "IN"
    Private In_down As String
    Private In_up As String
    ''' <summary>
    ''' Out_down through Out_Flt_Value are written only by the matching _Output* setters. Each holds
    ''' the FromStringFormatNoSens result of the assigned text, and each getter turns it back into
    ''' text for the checks and for preset matching.
    ''' </summary>
    Private Out_down As String
    Private Out_up As String
    Private Out_URange As String
    Private Out_ORange As String
    Private Out_Flt_Value As String
    ''' <summary>
    ''' The trim bounds are stored as the same text written to their boxes, so getter and box always
    ''' agree after a setter call.
    ''' </summary>
    Private ZTrimMin As String
    Private ZTrimMax As String
    Private STrimMin As String
    Private STrimMax As String = ""

    Structure OutFunctionStruct
        Dim type As String
        Dim value As UInt16
        Public Sub New(ByVal _type As String, ByVal _value As UInt16)
            Me.type = _type
            Me.value = _value
        End Sub

    End Structure
    Private Out_Flt As [OutputFaultEnum]
    Private Out_Type As UInt16
    Private Out_Value As [OutputValueEnum]

    ''' <summary>
    ''' Hold FromStringFormat results, the integer form of the input scales, as text. For TC and RTD
    ''' this is the Celsius side; the boxes may show Fahrenheit instead.
    ''' </summary>
    Dim In_UpScale As String = "0"
    Dim In_DownScale As String = "0"
    ''' <summary>
    ''' Initialization replaces this with "[µA]", which is the form appended to the range tooltips.
    ''' </summary>
    Dim OutUnit As String = "µA"
    Dim InUnit As String = ""
    ''' <summary>
    ''' Late-bound owner panel. While it is Nothing, TXT_Limits and the reformatting in
    ''' UpScaleCheck/DownScaleCheck are skipped.
    ''' </summary>
    Dim Parent_pnl As Object = Nothing
    Dim trimEnable As Boolean = False

    Private Enum OutputFaultEnum As System.Int32

        Incative = 0
        Active

    End Enum

    ''' <summary>
    ''' The values are used directly as CB_Output_Type indices, both when a preset is chosen and
    ''' when one is recognised in _OutputType, so the combo items must keep this order.
    ''' </summary>
    Private Enum OutputTypeEnum As System.Int32

        _4_20_Low = 0
        _4_20_High
        _0_20_High
        _4_20_NE43_Low
        _4_20_NE43_High
        Custom_Scale

    End Enum

    ''' <summary>
    ''' Each member keys one row of OUT_I_ranges. Txt_Box_Parser tells these values from
    ''' TrimValueEnum values by the enum's type name.
    ''' </summary>
    Public Enum OutputValueEnum As System.Int32

        Downscale = 0
        Upscale
        Underrange
        Overrange

        Flt_Value

    End Enum

    Public Enum TrimValueEnum As System.Int32

        TrimVar = 0

    End Enum

    Public Structure Out_I_RangesStru

        Public Type As [OutputValueEnum]
        Public Upper As Long
        Public Lower As Long

        Public Sub New(ByVal _type As [OutputValueEnum], ByVal _lower As Long, ByVal _upper As Long)

            Type = _type
            Upper = _upper
            Lower = _lower

        End Sub

    End Structure


    Public Structure Trim_RangesStru

        Public Type As [TrimValueEnum]
        Public Upper As Long
        Public Lower As Long

        Public Sub New(ByVal _type As [TrimValueEnum], ByVal _lower As Long, ByVal _upper As Long)

            Type = _type
            Upper = _upper
            Lower = _lower

        End Sub

    End Structure

    ''' <summary>
    ''' Every output value has the same bounds, 0 to 240000 in the output unit. Lookups take the
    ''' first row whose Type matches, so a duplicate Type would shadow later rows.
    ''' </summary>
    Public OUT_I_ranges() As Out_I_RangesStru = {New Out_I_RangesStru([OutputValueEnum].Downscale, 0, 240000), New Out_I_RangesStru([OutputValueEnum].Upscale, 0, 240000), New Out_I_RangesStru([OutputValueEnum].Underrange, 0, 240000), New Out_I_RangesStru([OutputValueEnum].Overrange, 0, 240000), New Out_I_RangesStru([OutputValueEnum].Flt_Value, 0, 240000)}
    ''' <summary>
    ''' A single row covers all four trim boxes, -150 to 150.
    ''' </summary>
    Public Trim_ranges() As Trim_RangesStru = {New Trim_RangesStru([TrimValueEnum].TrimVar, -150.0, 150.0)}


    '------------- Output configuration structure -------------
    Public Structure Output_config_Stru
        ''' <summary>
        ''' Every field is text copied by OutConfiguration from the controls, so numbers appear
        ''' exactly as displayed, not in stored form.
        ''' </summary>
        Dim Drive As String
        Dim DownScale As String
        Dim Upscale As String
        Dim URange As String
        Dim ORange As String
        Dim FltValue As String
        Dim DFactor As String
        Dim InDownScale As String
        Dim InUpScale As String
        Dim Tag As String
        Dim Type As String
        Dim ZeroTrimMin As String
        Dim ZeroTrimMax As String
        Dim SpanTrimMin As String
        Dim SpanTrimMax As String
        Dim TrimmEnable As String
    End Structure


    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Must run before the panel is used, because it sets the ID, units, locked look and default
    ''' preset.
    ''' </summary>
    Public Sub Initialization()

        ' Takes the part of the control name after the first underscore. A name "Pnl_Output1"
        ' gives "Output1". A name with no underscore makes index 1 fail.
        _OutputId = (Me.Name.ToString.Split(CChar("_"))(1))
        ' The value 1 also selects drive index 1 through the setter, and it triggers preset
        ' matching on whatever output values exist at this point.
        _OutputType = OutputTypeEnum._4_20_High

        _OutUnit = "[µA]"
        _InUnit = "°C"
        Object_enabled_disabled(True, Color.Silver)
        ' Forcing 4-20 High makes CB_Output_Type_SelectedIndexChanged load that preset's currents,
        ' unless GlobalVars.SkipAllEvents is set.
        CB_Output_Type.SelectedIndex = OutputTypeEnum._4_20_High

    End Sub

    ''' <summary>
    ''' Runs the three output checks in order and stops at the first failure, so at most one message
    ''' box appears. The order is downscale≠upscale, then under range ≤ min, then over range ≥ max.
    ''' </summary>
    Public Function Check() As Boolean

        If Output_upscale_downscale_check() = False Then Return False
        If Output_under_range_check() = False Then Return False
        If Output_Over_range_check() = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Default property, so Me(OutputValueEnum.Downscale) returns a PointF with X = Lower and Y =
    ''' Upper, for example (0, 240000). Reference is untyped and is compared against each row's
    ''' Type.
    ''' </summary>
    Default ReadOnly Property GetRange(ByVal Reference) As PointF
        Get
            Dim result As New PointF
            For Each RangeItem As Object In OUT_I_ranges
                If RangeItem.Type = Reference Then
                    result.X = RangeItem.Lower
                    result.Y = RangeItem.Upper
                    Return result
                End If
            Next
            ' An unknown reference gives (0, 0), which a tooltip would show as "0 ÷ 0".
            Return New PointF
        End Get
    End Property

    ''' <summary>
    ''' Same lookup as GetRange, but over Trim_ranges. TrimVar gives (-150, 150).
    ''' </summary>
    ReadOnly Property GetRangeTrim(ByVal Reference) As PointF
        Get
            Dim result As New PointF
            For Each RangeItem As Object In Trim_ranges
                If RangeItem.Type = Reference Then
                    result.X = RangeItem.Lower
                    result.Y = RangeItem.Upper
                    Return result
                End If
            Next
            Return New PointF
        End Get
    End Property

    'Function used to validate and adapt the input values of the corresponding text boxes
    Private Function Txt_Box_Parser(ByRef TextBox As TextBox, ByVal MsgSwitch As Boolean, ByVal EnumType As Object, ByVal ndec As UInt16) As Boolean
        Dim MaxVal As Double
        Dim MinVal As Double
        Dim DefVal As Double = 0
        Dim DblValVar As Object = Nothing

        If CommonDll.General.IsNumber(TextBox.Text.ToString) = False Then
            If MsgSwitch = True Then
                MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            End If
            TextBox.Text = DefVal
            Return False
        End If


        ' EnumType arrives boxed as Object, so its runtime type name selects which range table
        ' applies.
        If EnumType.GetType.Name = "OutputValueEnum" Then
            Out_Extract_Ranges(MinVal, MaxVal, CInt(EnumType))
            ' Commas are turned into dots before the text is converted, so "3,6" and "3.6" read
            ' the same.
            DblValVar = FromStringFormatNoSens(TextBox.Text.Replace(",", ".").Trim, 0, ndec)
            Limits_check(DblValVar, MinVal, MaxVal, MsgSwitch)
            TextBox.Text = ToStringFormatNoSens(DblValVar, ndec, 0)
        ElseIf EnumType.GetType.Name = "TrimValueEnum" Then
            Trim_Extract_Ranges(MinVal, MaxVal, CInt(EnumType))
            DblValVar = FromStringFormatNoSens(TextBox.Text.Replace(",", ".").Trim, 0, ndec)
            Limits_check(DblValVar, MinVal, MaxVal, MsgSwitch)
            ' Unlike the output branch, the trim value is written back as-is without
            ' ToStringFormatNoSens formatting.
            TextBox.Text = DblValVar
        End If

        Return True

    End Function

    'Extract the minimum and maximum values related to the "trim" corresponding range
    Private Sub Trim_Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, ByVal trim As [TrimValueEnum])
        ' If no row matches, Lower and Upper keep the values the caller passed in, which are 0 in
        ' Txt_Box_Parser.
        For Each TrimItem In Trim_ranges
            If trim = TrimItem.Type Then
                Upper = TrimItem.Upper
                Lower = TrimItem.Lower
                Exit Sub
            End If
        Next

    End Sub

    'Extract the minimum and maximum values related to the "output" corresponding range
    Private Sub Out_Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, ByVal Out As [OutputValueEnum])

        ' Like the trim bounds, these bounds are used as stored, so their scale does not
        ' depend on the current SensFamily.
        For Each OutputItem In OUT_I_ranges
            ' As in Trim_Extract_Ranges, a missing Type leaves the caller's bounds unchanged.
            If Out = OutputItem.Type Then
                Upper = OutputItem.Upper
                Lower = OutputItem.Lower
                Exit Sub
            End If
        Next

    End Sub

    'Write output parameters inside corresponding panel
    Public Sub InitializeValues()

        ' Refreshes the input side from the boxes in this order: silent limit checks, then storing
        ' the upscale and downscale, then LB_Update to redisplay them and set the unit labels.
        Dim tAttInputSensor As String = ""
       
        _InUnit = GlobalVars.GetSensorUnit
        tAttInputSensor = GlobalVars.Ch1Sens
        ' False suppresses message boxes, because this runs programmatically rather than on user
        ' edits.
        TXT_Limits(TXT_DownScale, False)
        TXT_Limits(TXT_UpScale, False)
        ' Pushes the box text through the setters, so In_UpScale and In_DownScale match what is
        ' displayed before LB_Update reads them.
        UpScaleCheck()
        DownScaleCheck()
        LB_Update()


    End Sub

    'Update output parameters and units of measure (temperature scale)
    Private Sub LB_Update()

        ' Re-applies the stored input scales through the setters, so the boxes are redrawn in the
        ' current temperature scale.
        Select Case SensFamily
            Case FamilyEnum.TC, FamilyEnum.RTD
                ' In Celsius, the stored integers are formatted back to text and re-set unchanged.
                If TemperatureScale = TemperatureEnum.Celsius Then
                    _InputDownScale = ToStringFormat(In_DownScale)
                    _InputUpScale = ToStringFormat(In_UpScale)
                ElseIf GlobalVars.TemperatureScale = TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    Dim DownS As Object = CelsiusToFahrenheit(System.Convert.ToDouble(FromStringFormat(Me.TXT_DownScale.Text.Trim)))
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(DownS)))
                    Dim UpS As Object = CelsiusToFahrenheit(System.Convert.ToDouble(FromStringFormat(TXT_UpScale.Text.Trim)))
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(UpS)))
                ElseIf GlobalVars.TemperatureScale = TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False Then
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(FromStringFormat(Me.TXT_DownScale.Text.Trim))))
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(FromStringFormat(TXT_UpScale.Text.Trim))))
                End If
            ' Families without temperature units re-set the stored value with no conversion.
            Case Else
                _InputDownScale = ToStringFormat(In_DownScale)
                _InputUpScale = ToStringFormat(In_UpScale)
        End Select

        ' The unit comes from GetSensorUnit and is shown in brackets beside both scale boxes.
        _InUnit = GetSensorUnit()
        LB_dScaleUnit.Text = "[" & _InUnit & "]"
        LB_uScaleUnit.Text = "[" & _InUnit & "]"

    End Sub

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Relays edits to the owner as one event. SelectionChangeCommitted fires only for user
    ''' choices, so presets applied in code do not raise OnAnyChange. The trim boxes and
    ''' CBox_TrimEnable are not in this list.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DFactor.LostFocus, TXT_DownScale.LostFocus, TXT_OutputHigh.LostFocus, TXT_OutputLow.LostFocus, TXT_OverRange.LostFocus, TXT_UnderRange.LostFocus, TXT_UpScale.LostFocus, CB_Drive.SelectionChangeCommitted, CB_Output_Type.SelectionChangeCommitted, TXT_FaultOutputValue.LostFocus
        RaiseEvent OnAnyChange(sender, e)
    End Sub


    ''' <summary>
    ''' Changing the scale redraws the input boxes. The flag is raised only for the duration of
    ''' LB_Update, so its Fahrenheit branch can tell a scale switch from a plain refresh.
    ''' </summary>
    Public Property _TemperatureScale() As TemperatureEnum
        Set(ByVal value As TemperatureEnum)
            TemperatureScale = value
            CommonDll.General.ChangeTemperatureScale = True
            LB_Update()
            CommonDll.General.ChangeTemperatureScale = False
        End Set
        Get
            Return TemperatureScale
        End Get
    End Property


    Public Property _Parent() As Object
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
        Get
            Return Parent_pnl
        End Get
    End Property

    'Assign output Id to corresponding panel
    Public Property _OutputId() As String
        Set(ByVal value As String)
            ' The group box caption always mirrors the ID.
            OutputId = value
            GB_Output.Text = OutputId
        End Set
        Get
            Return OutputId
        End Get
    End Property

    'Assign output unit of measure to corresponding panel
    Public Property _OutUnit() As String
        Set(ByVal value As String)
            OutUnit = value
        End Set
        Get
            Return OutUnit
        End Get
    End Property

    'Assign input unit of measure to corresponding panel
    Public Property _InUnit() As String
        Set(ByVal value As String)
            InUnit = value
        End Set
        Get
            Return InUnit
        End Get
    End Property

    'Assign output min value to corresponding panel
    Public Property _OutputDownScale() As String
        Set(ByVal value As String)
            ' The five output setters share one pattern: the value is normalized through
            ' FromStringFormatNoSens and shown through ToStringFormatNoSens. The getter returns
            ' that formatted text, which Check parses with en-US culture.
            Out_down = FromStringFormatNoSens(value, 0, 1)
            TXT_OutputLow.Text = ToStringFormatNoSens(Out_down, 1, 0)
        End Set
        Get
            Return ToStringFormatNoSens(Out_down, 1, 0)
        End Get
    End Property

    'Assign output max value to corresponding panel
    Public Property _OutputUpScale() As String
        Set(ByVal value As String)
            Out_up = FromStringFormatNoSens(value, 0, 1)
            TXT_OutputHigh.Text = ToStringFormatNoSens(Out_up, 1, 0)
        End Set
        Get
            Return ToStringFormatNoSens(Out_up, 1, 0)
        End Get
    End Property

    'Assign output under range to corresponding panel
    Public Property _OutputUnderRange() As String
        Set(ByVal value As String)
            Out_URange = FromStringFormatNoSens(value, 0, 1)
            TXT_UnderRange.Text = ToStringFormatNoSens(Out_URange, 1, 0)
        End Set
        Get
            Return ToStringFormatNoSens(Out_URange, 1, 0)
        End Get
    End Property

    'Assign output over range to corresponding panel
    Public Property _OutputOverRange() As String
        Set(ByVal value As String)
            Out_ORange = FromStringFormatNoSens(value, 0, 1)
            TXT_OverRange.Text = ToStringFormatNoSens(Out_ORange, 1, 0)
        End Set
        Get
            Return ToStringFormatNoSens(Out_ORange, 1, 0)
        End Get
    End Property

    'Assign output fault value to corresponding panel
    Public Property _OutputFaultValue() As String
        Set(ByVal value As String)
            Out_Flt_Value = FromStringFormatNoSens(value, 0, 1)
            TXT_FaultOutputValue.Text = ToStringFormatNoSens(Out_Flt_Value, 1, 0)
        End Set
        Get
            Return ToStringFormatNoSens(Out_Flt_Value, 1, 0)
        End Get
    End Property

    'Assign span trimmer max value to corresponding panel
    Public Property _SpanTrimMax() As String
        Set(ByVal value As String)
            ' The trim setters store the text exactly as given, with no parsing. Validation
            ' happens before the call, in the Trim wrappers.
            TXT_SpanTrimMax.Text = value
            STrimMax = value
        End Set
        Get
            Return STrimMax
        End Get
    End Property

    'Assign span trimmer min value to corresponding panel
    Public Property _SpanTrimMIN() As String
        Set(ByVal value As String)
            TXT_SpanTrimMin.Text = value
            STrimMin = value
        End Set
        Get
            Return STrimMin
        End Get
    End Property

    'Assign zero trimmer max value to corresponding panel
    Public Property _ZeroTrimMax() As String
        Set(ByVal value As String)
            TXT_ZeroTrimMax.Text = value
            ZTrimMax = value
        End Set
        Get
            Return ZTrimMax
        End Get
    End Property

    'Assign zero trimmer min value to corresponding panel
    Public Property _ZeroTrimMin() As String
        Set(ByVal value As String)
            TXT_ZeroTrimMin.Text = value
            ZTrimMin = value
        End Set
        Get
            Return ZTrimMin
        End Get
    End Property

    'Assign trim enable boolean value
    Public Property _trimEnable() As Boolean
        Set(ByVal value As Boolean)
            ' Setting Checked raises CheckedChanged, which calls this setter again with the same
            ' value.
            CBox_TrimEnable.Checked = value
            trimEnable = value
        End Set
        Get
            Return trimEnable
        End Get
    End Property

    'Assign output type value (source/sink) to corresponding panel
    Public Property _OutputType() As UInt16
        Set(ByVal value As UInt16)
            ' Besides setting the drive combo, this recognises a preset from the five current
            ' output values. For example, 4000/20000/20800/3600/22000 selects 4-20 High, and
            ' anything not listed falls to Custom_Scale.
            Out_Type = value
            CB_Drive.SelectedIndex = value

            ' Each getter's text is compared numerically with the preset numbers. The NE43 and
            ' plain variants differ in over and under range, and Low and High differ only in the
            ' fault value (3200 versus 21600 or 22000).
            If _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20500 And _OutputUnderRange = 3800.0 And _OutputFaultValue = 3200.0 Then
                CB_Output_Type.SelectedIndex = OutputTypeEnum._4_20_NE43_Low
            ElseIf _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20500 And _OutputUnderRange = 3800.0 And _OutputFaultValue = 21600.0 Then
                CB_Output_Type.SelectedIndex = OutputTypeEnum._4_20_NE43_High

            ElseIf _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20800.0 And _OutputUnderRange = 3600.0 And _OutputFaultValue = 22000.0 Then
                CB_Output_Type.SelectedIndex = OutputTypeEnum._4_20_High

            ElseIf _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20800.0 And _OutputUnderRange = 3600.0 And _OutputFaultValue = 3200.0 Then
                CB_Output_Type.SelectedIndex = OutputTypeEnum._4_20_Low

            ElseIf _OutputDownScale = 0.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20800.0 And _OutputUnderRange = 0.0 And _OutputFaultValue = 22000.0 Then
                CB_Output_Type.SelectedIndex = OutputTypeEnum._0_20_High

            Else
                ' Selecting Custom_Scale unlocks the five output boxes through the
                ' SelectedIndexChanged handler.
                CB_Output_Type.SelectedIndex = OutputTypeEnum.Custom_Scale
            End If
        End Set
        Get
            Return Out_Type
        End Get
    End Property

    'Retrieve input downscale
    Public Property _InputDownScale() As String
        Set(ByVal value As String)
            ' Takes display text and stores its FromStringFormat integer, then redraws the box
            ' from that integer. For TC and RTD in Fahrenheit the box shows the
            ' CelsiusToFahrenheit form. With TC, "12.34" is stored as "1234" and redrawn as
            ' "12.34" in Celsius.
            TXT_DownScale.Text = value
            In_DownScale = FromStringFormat(value)
            Select Case SensFamily
                Case FamilyEnum.TC, FamilyEnum.RTD
                    If TemperatureScale = TemperatureEnum.Celsius Then
                        TXT_DownScale.Text = ToStringFormat(System.Convert.ToDouble(In_DownScale))
                    ElseIf TemperatureScale = TemperatureEnum.Fahrenheit Then
                        TXT_DownScale.Text = ToStringFormat(CelsiusToFahrenheit(System.Convert.ToDouble(In_DownScale)))
                    End If
                Case Else
                    TXT_DownScale.Text = ToStringFormat(System.Convert.ToDouble(In_DownScale))
            End Select
        End Set
        Get

            ' Returns the stored integer text, such as "1234", not the displayed decimal, so the
            ' getter and the setter use different formats.
            Return In_DownScale

        End Get
    End Property

    'Assign input upscale
    Public Property _InputUpScale() As String
        Set(ByVal value As String)
            ' Mirrors _InputDownScale for the upscale box and In_UpScale.
            TXT_UpScale.Text = value
            In_UpScale = FromStringFormat(value)
            Select Case SensFamily
                Case FamilyEnum.TC, FamilyEnum.RTD
                    If TemperatureScale = TemperatureEnum.Celsius Then
                        TXT_UpScale.Text = ToStringFormat(System.Convert.ToDouble(In_UpScale))
                    ElseIf TemperatureScale = TemperatureEnum.Fahrenheit Then
                        TXT_UpScale.Text = ToStringFormat(CelsiusToFahrenheit(System.Convert.ToDouble(In_UpScale)))
                    End If
                Case Else
                    TXT_UpScale.Text = ToStringFormat(System.Convert.ToDouble(In_UpScale))
            End Select
        End Set
        Get
            Return In_UpScale
        End Get
    End Property

    'Assign dumping factor to corresponding panel
    Public Property _DFactor() As String

        Set(ByVal value As String)

            ' The damping factor is stored and shown as given. Range checking happens in
            ' TXT_DFactor_Leave.
            DFactor = value

            TXT_DFactor.Text = DFactor

        End Set

        Get
            Return DFactor
        End Get
    End Property

    'Save output configuration into local structure
    Public Function OutConfiguration() As Output_config_Stru

        ' Builds a snapshot from the controls' current text rather than from the stored fields.
        ' The input scales are therefore in the displayed temperature unit.
        OutConfiguration = New Output_config_Stru
        ' Requires an item selected in both combos. SelectedItem is Nothing otherwise, and the
        ' late-bound Trim call fails.
        OutConfiguration.Drive = CB_Drive.SelectedItem.Trim()
        OutConfiguration.Type = CB_Output_Type.SelectedItem.Trim()
        OutConfiguration.DownScale = TXT_OutputLow.Text.Trim()
        OutConfiguration.Upscale = TXT_OutputHigh.Text.Trim()
        OutConfiguration.URange = TXT_UnderRange.Text.Trim()
        OutConfiguration.ORange = TXT_OverRange.Text.Trim()
        OutConfiguration.FltValue = TXT_FaultOutputValue.Text.Trim()
        OutConfiguration.DFactor = TXT_DFactor.Text.Trim()
        OutConfiguration.InDownScale = TXT_DownScale.Text.Trim()
        OutConfiguration.InUpScale = TXT_UpScale.Text.Trim()
        OutConfiguration.ZeroTrimMin = TXT_ZeroTrimMin.Text.Trim()
        OutConfiguration.ZeroTrimMax = TXT_ZeroTrimMax.Text.Trim()
        OutConfiguration.SpanTrimMin = TXT_SpanTrimMin.Text.Trim()
        OutConfiguration.SpanTrimMax = TXT_SpanTrimMax.Text.Trim()
        ' The checkbox state is saved as the words "Active" or "Inactive".
        If CBox_TrimEnable.Checked Then
            OutConfiguration.TrimmEnable = "Active"
        Else
            OutConfiguration.TrimmEnable = "Inactive"
        End If
    End Function

    'Enable and disable output textboxes
    Private Sub Object_enabled_disabled(ByVal _enabled As Boolean, ByVal BColor As Color)
        ' True makes the five output boxes read-only. Presets pass True with Silver, and
        ' Custom_Scale passes False with White.
        TXT_OutputLow.ReadOnly = _enabled
        TXT_OutputHigh.ReadOnly = _enabled
        TXT_UnderRange.ReadOnly = _enabled
        TXT_OverRange.ReadOnly = _enabled
        TXT_FaultOutputValue.ReadOnly = _enabled

        TXT_OutputLow.BackColor = BColor
        TXT_OutputHigh.BackColor = BColor
        TXT_UnderRange.BackColor = BColor
        TXT_OverRange.BackColor = BColor
        TXT_FaultOutputValue.BackColor = BColor


    End Sub

    ' Tool Tips Function start *************************************************************************
    Private Sub TXT_OutputLow_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OutputLow.MouseEnter
        ' Locked preset boxes get no range hint. The same guard appears in each output MouseEnter
        ' handler.
        If (TXT_OutputLow.ReadOnly = True) Then
            Return
        End If
        Dim R As Object
        ' Uses the default GetRange property, producing for example "0 ÷ 240000 [µA]".
        R = Me(OutputValueEnum.Downscale)
        Output_ToolTip.SetToolTip(TXT_OutputLow, R.X & " ÷ " & R.Y & " " & _OutUnit)

    End Sub

    Private Sub TXT_OutputHigh_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OutputHigh.MouseEnter
        If (Me.TXT_OutputHigh.ReadOnly = True) Then
            Return
        End If
        Dim R As Object
        R = Me(OutputValueEnum.Upscale)
        Output_ToolTip.SetToolTip(TXT_OutputHigh, R.X & " ÷ " & R.Y & " " & _OutUnit)
    End Sub

    Private Sub TXT_UnderRange_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_UnderRange.MouseEnter
        If (Me.TXT_UnderRange.ReadOnly = True) Then
            Return
        End If
        Dim R As Object
        R = Me(OutputValueEnum.Underrange)
        Output_ToolTip.SetToolTip(TXT_UnderRange, R.X & " ÷ " & R.Y & " " & _OutUnit)

    End Sub

    Private Sub TXT_OverRange_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OverRange.MouseEnter
        If (Me.TXT_OverRange.ReadOnly = True) Then
            Return
        End If
        Dim R As Object
        R = Me(OutputValueEnum.Overrange)
        Output_ToolTip.SetToolTip(TXT_OverRange, R.X & " ÷ " & R.Y & " " & _OutUnit)

    End Sub

    Private Sub TXT_FaultOutputValue_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_FaultOutputValue.MouseEnter
        If (Me.TXT_FaultOutputValue.ReadOnly = True) Then
            Return
        End If
        Dim R As Object
        R = Me(OutputValueEnum.Flt_Value)
        Output_ToolTip.SetToolTip(TXT_FaultOutputValue, R.X & " ÷ " & R.Y & " " & _OutUnit)

    End Sub

    Private Sub TXT_DownScale_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DownScale.MouseEnter

        ' The input scale tooltips depend on SensFamily and the selected sensor; ToolTipCfg builds
        ' them.
        Output_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_DownScale)

    End Sub

    Private Sub TXT_UpScale_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_UpScale.MouseEnter

        Output_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_UpScale)
    End Sub

    Private Sub TXT_DFactor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DFactor.MouseEnter

        Output_ToolTip.ToolTipTitle = "Allowed Values"
        ' This text matches the 0 to 30 bounds passed to Limits_check in TXT_DFactor_Leave.
        Output_ToolTip.SetToolTip(Me.TXT_DFactor, "0 to 30")

    End Sub

    Private Sub TXT_ZeroTrimMin_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_ZeroTrimMin.MouseEnter
        ' All four trim tooltips show the one TrimVar range, "-150 ÷ 150".
        Dim r As PointF = GetRangeTrim(TrimValueEnum.TrimVar)
        Output_ToolTip.ToolTipTitle = "Allowed Values"

        Output_ToolTip.SetToolTip(TXT_ZeroTrimMin, r.X & " ÷ " & r.Y)

    End Sub

    Private Sub TXT_ZeroTrimMax_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_ZeroTrimMax.MouseEnter
        Dim r As PointF = GetRangeTrim(TrimValueEnum.TrimVar)
        Output_ToolTip.ToolTipTitle = "Allowed Values"
        Output_ToolTip.SetToolTip(TXT_ZeroTrimMax, r.X & " ÷ " & r.Y)
    End Sub

    Private Sub TXT_SpanTrimMin_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_SpanTrimMin.MouseEnter
        Dim r As PointF = GetRangeTrim(TrimValueEnum.TrimVar)
        Output_ToolTip.ToolTipTitle = "Allowed Values"
        Output_ToolTip.SetToolTip(TXT_SpanTrimMin, r.X & " ÷ " & r.Y)
    End Sub

    Private Sub TXT_SpanTrimMax_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_SpanTrimMax.MouseEnter
        Dim r As PointF = GetRangeTrim(TrimValueEnum.TrimVar)
        Output_ToolTip.ToolTipTitle = "Allowed Values"
        Output_ToolTip.SetToolTip(TXT_SpanTrimMax, r.X & " ÷ " & r.Y)
    End Sub

    ''' <summary>
    ''' VLT, RES and POT get fixed range texts. Any other family looks up the channel 1 sensor by
    ''' name in GlobalVars.Sensors.
    ''' </summary>
    Private Sub ToolTipCfg(ByVal TXT As TextBox)
        Dim tAttInputSensor As String = ""
        Dim min As Double = 0.0
        Dim max As Double = 0.0

        tAttInputSensor = GlobalVars.Ch1Sens

        If (SensFamily = FamilyEnum.VLT) Then
            Output_ToolTip.SetToolTip(TXT, "-500.00 to 500.00")
        ElseIf (SensFamily = FamilyEnum.RES) Then
            Output_ToolTip.SetToolTip(TXT, "0 to 5000")
        ElseIf (SensFamily = FamilyEnum.POT) Then
            Output_ToolTip.SetToolTip(TXT, "0 to 100")
        Else
            ' With no sensor name matching, no tooltip is set by this call.
            For Each Item In GlobalVars.Sensors
                If (Item.name = tAttInputSensor.Trim) Then
                    Select Case SensFamily
                        Case FamilyEnum.TC, FamilyEnum.RTD
                            ' TC and RTD show Tmin/Tmax, while other families show tMinC/tMaxC.
                            Output_ToolTip.SetToolTip(TXT, CStr(Item.Tmin) & " to " & CStr(Item.Tmax))
                        Case Else
                            Output_ToolTip.SetToolTip(TXT, CStr(Item.tMinC) & " to " & CStr(Item.tMaxC))
                    End Select

                End If
            Next
        End If

    End Sub

    ' Tool Tips Function end *************************************************************************

    'Function used to compare input and output down scales and return a warning if their values are equal
    Private Function Output_upscale_downscale_check() As Boolean

        ' The getters' text is parsed with en-US culture, so a dot decimal separator is expected.
        ' Double.Parse throws on unreadable text, and nothing here catches it.
        Dim Ch1_Out_Down = Double.Parse(_OutputDownScale, New System.Globalization.CultureInfo("en-US"))
        Dim Ch1_Out_Up = Double.Parse(_OutputUpScale, New System.Globalization.CultureInfo("en-US"))

        ' Equal ends give a zero-width span, e.g. 4000 and 4000.
        If (Ch1_Out_Down = Ch1_Out_Up) Then
            MsgBox("Downscale and upscale values mustn't be equal. " & Chr(13) & Chr(10) & "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Output upscale\downscale")
            Return False
        End If

        Return True
    End Function
    'Compare the output under range vs upscale and downscale values
    Private Function Output_under_range_check() As Boolean

        Dim Ch1_Out_Down = Double.Parse(_OutputDownScale, New System.Globalization.CultureInfo("en-US"))
        Dim Ch2_Out_Up = Double.Parse(_OutputUpScale, New System.Globalization.CultureInfo("en-US"))
        Dim Ch1_Out_URange = Double.Parse(_OutputUnderRange, New System.Globalization.CultureInfo("en-US"))

        ' The comparison is against the lower end, whichever box holds it, so reversed scaling
        ' works too. With downscale 4000 and upscale 20000, an under range of 3600 passes and 4100
        ' fails.
        If (Ch1_Out_URange > Math.Min(Ch1_Out_Down, Ch2_Out_Up)) Then
            MsgBox("Under range must be equal or lower than upscale and downscale values. " & Chr(13) & Chr(10) & "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Under range value")
            Return False
        End If

        Return True
    End Function

    'Compare the output over range vs upscale and downscale values
    Private Function Output_Over_range_check() As Boolean

        Dim Ch1_Out_Down = Double.Parse(_OutputDownScale, New System.Globalization.CultureInfo("en-US"))
        Dim Ch2_Out_up = Double.Parse(_OutputUpScale, New System.Globalization.CultureInfo("en-US"))
        Dim Ch1_Out_ORange = Double.Parse(_OutputOverRange, New System.Globalization.CultureInfo("en-US"))

        ' The comparison is against the higher end. With 4000 and 20000, an over range of 20800
        ' passes and 19000 fails.
        If (Ch1_Out_ORange < Math.Max(Ch1_Out_Down, Ch2_Out_up)) Then
            MsgBox("Over range must be equal or greater than upscale and downscale values. " & Chr(13) & Chr(10) & "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Over range value")
            Return False
        End If

        Return True
    End Function

    Private Sub DownScaleCheck()
        ' Reformatting is skipped until the owner panel is set, matching TXT_Limits.
        If Not IsNothing(Parent_pnl) Then TXT_DownScale.Text = ToStringFormat(TXT_DownScale.Text)
        Select Case SensFamily
            Case FamilyEnum.TC, FamilyEnum.RTD
                If TemperatureScale = TemperatureEnum.Celsius Then
                    _InputDownScale = TXT_DownScale.Text.Trim
                ElseIf TemperatureScale = TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    Dim DownS As Object = CelsiusToFahrenheit(System.Convert.ToDouble(FromStringFormat(Me.TXT_DownScale.Text.Trim)))
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(DownS)))
                ElseIf TemperatureScale = TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False Then
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(FromStringFormat(Me.TXT_DownScale.Text.Trim))))
                End If
            Case Else
                _InputDownScale = TXT_DownScale.Text.Trim
        End Select
    End Sub

    Private Sub UpScaleCheck()
        If Not IsNothing(Parent_pnl) Then TXT_UpScale.Text = ToStringFormat(TXT_UpScale.Text)
        Select Case SensFamily
            Case FamilyEnum.TC, FamilyEnum.RTD
                If TemperatureScale = TemperatureEnum.Celsius Then
                    _InputUpScale = TXT_UpScale.Text.Trim
                ElseIf GlobalVars.TemperatureScale = TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    Dim UpS As Object = CelsiusToFahrenheit(System.Convert.ToDouble(FromStringFormat(TXT_UpScale.Text.Trim)))
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(UpS)))
                ElseIf TemperatureScale = TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False Then
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(System.Convert.ToDouble(FromStringFormat(TXT_UpScale.Text.Trim))))
                End If
            Case Else
                _InputUpScale = TXT_UpScale.Text.Trim
        End Select
    End Sub


    Private Sub CB_Output_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Output_Type.SelectedIndexChanged
        ' Lets bulk loading set the combo without the preset overwriting values it has just
        ' written.
        If GlobalVars.SkipAllEvents Then
            Exit Sub
        End If
        ' Each preset writes its five currents and locks the boxes. Doubles are converted to text
        ' on assignment to the String properties.
        Select Case CB_Output_Type.SelectedIndex
            Case OutputTypeEnum._4_20_Low
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20800.0
                _OutputUnderRange = 3600.0
                _OutputFaultValue = 3200.0
            Case OutputTypeEnum._4_20_High
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20800.0
                _OutputUnderRange = 3600.0
                _OutputFaultValue = 22000.0
            Case OutputTypeEnum._0_20_High
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 0.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20800.0
                _OutputUnderRange = 0.0
                _OutputFaultValue = 22000.0
            Case OutputTypeEnum._4_20_NE43_Low
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20500.0
                _OutputUnderRange = 3800.0
                _OutputFaultValue = 3200.0
            Case OutputTypeEnum._4_20_NE43_High
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20500.0
                _OutputUnderRange = 3800.0
                _OutputFaultValue = 21600.0
            Case OutputTypeEnum.Custom_Scale
                ' Custom_Scale leaves the current values in place and only unlocks the boxes for
                ' editing.
                Object_enabled_disabled(False, Color.White)
        End Select
    End Sub

    Private Sub CB_Drive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Drive.SelectedIndexChanged
        If GlobalVars.SkipAllEvents Then
            Exit Sub
        End If
        Select Case CB_Drive.SelectedIndex
            Case 0
                ' Going through _OutputType also re-runs preset recognition on the current values.
                ' An index of -1 (nothing selected) is ignored.
                _OutputType = 0
            Case 1
                _OutputType = 1
        End Select
    End Sub

    Private Sub TXT_Limits(ByRef txt As TextBox, Optional ByVal Msg As Boolean = True)
        ' Input-scale limits are checked by the owner's Pnl_Input1.Txt_Box_Parser through late
        ' binding. Without an owner, nothing is checked.
        If (IsNothing(Parent_pnl) = True) Then Exit Sub
        Parent_pnl.Pnl_Input1.Txt_Box_Parser(txt, Msg)
    End Sub

    'Only positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_OutputLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OutputLow.KeyPress

        ' The output currents are non-negative, so only the positive-number filter applies to
        ' these boxes.
        TXT_Positive_Numbers(e)

    End Sub

    'Only positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_OutputHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OutputHigh.KeyPress

        TXT_Positive_Numbers(e)

    End Sub

    'Only positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_UnderRange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_UnderRange.KeyPress

        TXT_Positive_Numbers(e)

    End Sub

    'Only positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_OverRange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OverRange.KeyPress

        TXT_Positive_Numbers(e)

    End Sub

    'Only positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_FaultOutputValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_FaultOutputValue.KeyPress

        TXT_Positive_Numbers(e)

    End Sub

    'Only negative and positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_DownScale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_DownScale.KeyPress

        ' TC, RTD and VLT scales may be below zero, so these families allow a minus sign, while
        ' others accept positives only.
        Select Case SensFamily
            Case FamilyEnum.TC, FamilyEnum.RTD, FamilyEnum.VLT
                TXT_Positive_Negative_Numbers(e)
            Case Else
                TXT_Positive_Numbers(e)
        End Select

    End Sub

    'Only negative and positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_UpScale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_UpScale.KeyPress

        Select Case SensFamily
            Case FamilyEnum.TC, FamilyEnum.RTD, FamilyEnum.VLT
                TXT_Positive_Negative_Numbers(e)
            Case Else
                TXT_Positive_Numbers(e)
        End Select

    End Sub

    'Only positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_DFactor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_DFactor.KeyPress

        TXT_Positive_Numbers(e)

    End Sub

    'Only negative and positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_ZeroTrimMinKeyPress(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_ZeroTrimMin.KeyPress

        ' These handlers take EventArgs rather than KeyPressEventArgs and pass it on unchanged.
        TXT_Positive_Negative_Numbers(e)

    End Sub

    'Only negative and positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_ZeroTrimMaxKeyPress(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_ZeroTrimMax.KeyPress

        TXT_Positive_Negative_Numbers(e)

    End Sub

    'Only negative and positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_SpanTrimMinKeyPress(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_SpanTrimMin.KeyPress

        TXT_Positive_Negative_Numbers(e)

    End Sub

    'Only negative and positive numbers (and comma) are inserted in the corresponding textbox
    Private Sub TXT_SpanTrimMaxKeyPress(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_SpanTrimMax.KeyPress

        TXT_Positive_Negative_Numbers(e)

    End Sub

    ''' <summary>
    ''' The limit check runs first, so DownScaleCheck stores the bounded text.
    ''' </summary>
    Private Sub TXT_DownScale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DownScale.LostFocus
        TXT_Limits(TXT_DownScale)
        DownScaleCheck()
    End Sub

    Private Sub TXT_UpScale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_UpScale.LostFocus
        TXT_Limits(TXT_UpScale)
        UpScaleCheck()
    End Sub

    ''' <summary>
    ''' The box is parsed and stored first, so the equality check reads the new downscale through
    ''' its getter.
    ''' </summary>
    Private Sub TXT_OutputLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OutputLow.LostFocus
        Output_low()
        Output_upscale_downscale_check()
    End Sub

    Private Sub TXT_OutputHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OutputHigh.LostFocus
        Output_high()
        Output_upscale_downscale_check()
    End Sub

    ''' <summary>
    ''' Under and over range are each checked only against the current scale ends, not against the
    ''' fault value.
    ''' </summary>
    Private Sub TXT_UnderRange_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_UnderRange.LostFocus
        URange()
        Output_under_range_check()
    End Sub

    Private Sub TXT_OverRange_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OverRange.LostFocus
        ORange()
        Output_Over_range_check()
    End Sub

    ''' <summary>
    ''' The fault value is only bounded by its range row; no ordering check applies.
    ''' </summary>
    Private Sub TXT_FaultOutputValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_FaultOutputValue.LostFocus
        Flt_out()
    End Sub

    ''' <summary>
    ''' Each trim box is validated against TrimVar and stored when focus leaves it.
    ''' </summary>
    Private Sub TXT_ZeroTrimMin__Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_ZeroTrimMin.LostFocus
        ZeroTrimMin()
    End Sub

    Private Sub TXT_ZeroTrimMax__Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_ZeroTrimMax.LostFocus
        ZeroTrimMax()
    End Sub

    Private Sub TXT_SpanTrimMin__Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_SpanTrimMin.LostFocus
        SpanTrimMin()
    End Sub

    Private Sub TXT_SpanTrimMax__Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_SpanTrimMax.LostFocus
        SpanTrimMax()
    End Sub

    'Check and save the input dumpling factor
    Private Sub TXT_DFactor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DFactor.LostFocus
        ' TXT_DFactor.LostFocus is also handled by TXT_DFactor_LostFocus and Pnl_OnAnyChange, and
        ' both handlers here write _DFactor.
        Dim R As Object = TXT_DFactor.Text.Replace(",", ".")
        ' R is passed with the bounds 0 and 30 and the message flag on, and is then stored as the
        ' damping factor.
        Limits_check(R, 0, 30, True)
        _DFactor = R
    End Sub

    Private Sub Output_low(Optional ByVal Msg As Boolean = True)

        ' Stores only when Txt_Box_Parser accepted the text. Rejected text has already been reset
        ' to 0 in the box but not in the stored field.
        If Txt_Box_Parser(TXT_OutputLow, Msg, OutputValueEnum.Downscale, 1) = True Then
            _OutputDownScale = TXT_OutputLow.Text.Trim
        End If

    End Sub

    Private Sub Output_high(Optional ByVal Msg As Boolean = True)

        If Txt_Box_Parser(TXT_OutputHigh, Msg, OutputValueEnum.Upscale, 1) = True Then
            _OutputUpScale = TXT_OutputHigh.Text.Trim
        End If

    End Sub

    Private Sub URange(Optional ByVal Msg As Boolean = True)

        If Txt_Box_Parser(TXT_UnderRange, Msg, OutputValueEnum.Underrange, 1) = True Then
            _OutputUnderRange = TXT_UnderRange.Text.Trim
        End If

    End Sub

    Private Sub ORange(Optional ByVal Msg As Boolean = True)

        If Txt_Box_Parser(TXT_OverRange, Msg, OutputValueEnum.Overrange, 1) = True Then
            _OutputOverRange = TXT_OverRange.Text.Trim
        End If

    End Sub

    Private Sub Flt_out(Optional ByVal Msg As Boolean = True)

        If Txt_Box_Parser(TXT_FaultOutputValue, Msg, OutputValueEnum.Flt_Value, 1) = True Then
            _OutputFaultValue = TXT_FaultOutputValue.Text.Trim
        End If

    End Sub

    Private Sub TXT_DFactor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DFactor.LostFocus
        ' Stores the trimmed box text as-is, without the 0 to 30 check done in TXT_DFactor_Leave.
        _DFactor = TXT_DFactor.Text.Trim
    End Sub

    Private Sub ZeroTrimMin(Optional ByVal Msg As Boolean = True)

        ' The trim values use 0 for the decimals argument, and the parser writes them back
        ' unformatted.
        If Txt_Box_Parser(TXT_ZeroTrimMin, Msg, TrimValueEnum.TrimVar, 0) = True Then
            _ZeroTrimMin = TXT_ZeroTrimMin.Text.Trim
        End If

    End Sub

    Private Sub ZeroTrimMax(Optional ByVal Msg As Boolean = True)

        If Txt_Box_Parser(TXT_ZeroTrimMax, Msg, TrimValueEnum.TrimVar, 0) = True Then
            _ZeroTrimMax = TXT_ZeroTrimMax.Text.Trim
        End If

    End Sub

    Private Sub SpanTrimMin(Optional ByVal Msg As Boolean = True)

        If Txt_Box_Parser(TXT_SpanTrimMin, Msg, TrimValueEnum.TrimVar, 0) = True Then
            _SpanTrimMIN = TXT_SpanTrimMin.Text.Trim
        End If

    End Sub

    Private Sub SpanTrimMax(Optional ByVal Msg As Boolean = True)

        If Txt_Box_Parser(TXT_SpanTrimMax, Msg, TrimValueEnum.TrimVar, 0) = True Then
            _SpanTrimMax = TXT_SpanTrimMax.Text.Trim
        End If

    End Sub


    'Function used to adapt numeric input values based on specific byte format
    Public Function ToStringFormat(ByVal value As Long) As String

        ' Turns a stored integer into decimal text. The value is divided by 10^nint and rounded,
        ' and the last ndec digits become the fraction.
        Dim intPart As Long
        Dim decPart As Long
        Dim sign As Long
        Dim result As String
        Dim ndec As UInt16
        Dim nint As UInt16

        ' Families not listed keep nint = 0 and ndec = 0, so the integer is shown unchanged with
        ' no decimal point.
        Select Case SensFamily
            Case FamilyEnum.TC
                nint = 0
                ndec = 2
            Case FamilyEnum.RTD
                nint = 0
                ndec = 2
            Case FamilyEnum.POT
                nint = 3
                ndec = 1
            Case FamilyEnum.VLT
                nint = 2
                ndec = 2
            Case FamilyEnum.RES
                nint = 1
                ndec = 2
        End Select


        ' Math.Round on a Double rounds halves to even. With POT (nint 3), 123456 becomes 123.456,
        ' which rounds to 123.
        value = System.Math.Round(value / 10 ^ nint)

        ' The sign is split off so that zero-padding and the decimal point apply to the digits
        ' only.
        sign = System.Math.Sign(value)
        value = System.Math.Abs(value)
        result = System.Convert.ToString(value)
        If (ndec > 0) Then
            ' Pads to at least ndec+1 digits, so there is always a digit before the point. With
            ' TC, 5 becomes "005" and then "0.05".
            While (result.Length < ndec + 1)
                result = "0" & result
            End While
            ' Continuing the POT example, "123" with ndec 1 becomes "12" & "." & "3", giving
            ' "12.3".
            result = Strings.Left(result, result.Length - ndec) & "." & Mid(result, result.Length - ndec + 1, ndec)
        End If


        ' A negative TC value of -5 comes out as "-0.05".
        If sign < 0 Then result = "-" & result
        Return result

    End Function
    'Function used to adapt numeric input values based on specific byte format.
    Public Function FromStringFormat(ByVal s As String) As Object


        ' The inverse of ToStringFormat. The digits after the point are kept or padded to exactly
        ' ndec, joined to the integer part, and then multiplied by 10^nint.
        Dim value As Long
        Dim data() As String
        Dim ndec As UInt16
        Dim nint As UInt16

        ' The same per-family table as ToStringFormat must be kept in step, or the two will not
        ' round-trip.
        Select Case SensFamily
            Case FamilyEnum.TC
                nint = 0
                ndec = 2
            Case FamilyEnum.RTD
                nint = 0
                ndec = 2
            Case FamilyEnum.POT
                nint = 3
                ndec = 1
            Case FamilyEnum.VLT
                nint = 2
                ndec = 2
            Case FamilyEnum.RES
                nint = 1
                ndec = 2
        End Select

        Try
            ' A comma or a dot may be the separator. Only the first two parts are used, so "1.2.3"
            ' reads as "1.2".
            s = s.Replace(",", ".")
            data = s.Split(CChar("."))
            ' A leading separator such as ".5" gets an integer part of "0".
            If (data(0) = "") Then
                data(0) = "0"
            End If

            If (data.Length > 1) Then
                ' Pads the fraction with zeros and then cuts it to ndec digits. Extra digits are
                ' truncated, not rounded, so with TC "1.239" gives "123".
                data(1) += "000000000000"
                data(1) = Mid(data(1), 1, ndec)
                s = data(0) & data(1)
            Else
                s = data(0)
                ' With no fraction, ndec zeros are appended. With TC, "12" gives "1200".
                For crt = 0 To ndec - 1
                    s &= "0"
                Next
            End If

            ' With POT, "12.3" gives "123" here and 123000 after scaling, which ToStringFormat
            ' turns back into "12.3".
            value = Convert.ToInt64(s)
            ' Families not listed have nint = 0 and ndec = 0, so "12.7" gives 12, and any fraction
            ' is dropped.
            value = value * 10 ^ nint
        Catch ex As Exception
            ' Any text that cannot be converted, or an overflow during scaling, yields 0 rather
            ' than an exception.
            value = 0
        End Try

        ' The result is clamped to the Int32 range even though it is held in a Long.
        If value > 2147483647 Then value = 2147483647
        If value < (-2147483648) Then value = -2147483648
        Return (value)

    End Function

    Private Sub CBox_TrimEnable_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_TrimEnable.CheckedChanged
        ' Routing through the property keeps trimEnable in step with the checkbox on every change,
        ' including user clicks.
        _trimEnable = CBox_TrimEnable.Checked
    End Sub
End Class
