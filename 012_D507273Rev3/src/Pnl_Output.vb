' Configures one analog current output: which input channel or combination of channels drives it,
' the input range mapped onto it, the µA output levels (downscale, upscale, under range, over
' range and fault) and the sink/source drive. Input-range ends are stored as scaled integers from
' FromStringFormat. For TC and RTD sensors they are held in Celsius and converted for display
' through the shared TemperatureScale. Output levels go through the CommonDll NoSens conversions.
' Initialization sets the output ID that Output_Functions later reads, and _Parent must be set
' before TXT_Limits can validate anything. Choosing a function sets HeadId and ChSensorFamily,
' which later conversions, filters and tooltips read; changes are then pushed to Pnl_Faults and
' announced through OnAnyChange.
Imports System.Globalization
Imports D5072_73_Rev3.GlobalVars
Imports CommonDll.General

Public Class Pnl_Output

    ''' <summary>
    ''' Text of the DFactor box as last stored through _DFactor; TXT_DFactor_Leave limits it to
    ''' 0..30 before storing.
    ''' </summary>
    Private DFactor As String
    ''' <summary>
    ''' Label taken from the control name by Initialization. Its last character doubles as the
    ''' channel number for the combined functions in Output_Functions.
    ''' </summary>
    Private OutputId As String
    Private UnitOfMeasure As String
    Private InLow As String = "IN"
    Private InHigh As String = "IN"
    Private In_down As String
    Private In_up As String
    ''' <summary>
    ''' Out_down, Out_up, Out_URange, Out_ORange and Out_Flt_Value hold the five output levels in
    ''' the form FromStringFormatNoSens(value, 0, 1) returns. The matching _Output* properties
    ''' convert them back with ToStringFormatNoSens and keep the text boxes in step.
    ''' </summary>
    Private Out_down As String
    Private Out_up As String
    Private Out_URange As String
    Private Out_ORange As String
    Private Out_Flt_Value As String
    Private Out_Flt As OutputFaultEnum
    Private Out_Type As UShort
    Private Out_Value As OutputValueEnum
    ''' <summary>
    ''' Input-range ends, kept as the integer FromStringFormat returns (for a TC sensor 25.3 is kept
    ''' as 253) and in Celsius for TC and RTD. The starting "0" lets CLng and CDbl succeed before
    ''' the first assignment.
    ''' </summary>
    Private In_UpScale As String = "0"
    Private In_DownScale As String = "0"
    ''' <summary>
    ''' Unit shown in the output-field tooltips; Initialization replaces it with "[µA]".
    ''' </summary>
    Private OutUnit As String = "µA"
    Private InUnit As String = ""
    ''' <summary>
    ''' Late-bound owner. TXT_Limits needs it to expose Pnl_Input1 and Pnl_Input2, and skips range
    ''' validation while it is Nothing.
    ''' </summary>
    Private Parent_pnl As Object = Nothing
    ''' <summary>
    ''' Channel ("1" or "2") whose sensor family, sensor name and input panel this output uses;
    ''' Output_Functions sets it from the selected function.
    ''' </summary>
    Private HeadId As String = CStr(1)
    ''' <summary>
    ''' Function last pushed through _Out_funct. Old_Out_funct keeps the combo box selection at that
    ''' moment so CB_Function_Initialization can restore it after rebuilding the list.
    ''' </summary>
    Dim Out_funct As String
    Private Old_Out_funct As String
    ''' <summary>
    ''' Family of the channel named by HeadId, cached by Output_Functions and the scale checks.
    ''' ToStringFormat, FromStringFormat, the key filters and ToolTipCfg all read it.
    ''' </summary>
    Dim ChSensorFamily As FamilyEnum
    ''' <summary>
    ''' True while the function uses both channels; ToolTipCfg then shows the ExtraSens limits
    ''' instead of one sensor's.
    ''' </summary>
    Dim ExtraSensRng As Boolean = False

    ''' <summary>
    ''' Order matches the CB_Output_Type indexes 0 to 5 that CB_Output_Type_SelectedIndexChanged
    ''' handles and that the _OutputType setter recognises.
    ''' </summary>
    Private Enum OutputTypeEnum
        _4_20_Low
        _4_20_High
        _0_20_High
        _4_20_NE43_Low
        _4_20_NE43_High
        Custom_Scale
    End Enum

    ''' <summary>
    ''' Selects a row in OUT_I_ranges, and so the bounds used by GetRange and Out_Extract_Ranges.
    ''' </summary>
    Enum OutputValueEnum
        Downscale
        Upscale
        Underrange
        Overrange
        Flt_Value
    End Enum

    Private Enum OutputFaultEnum
        Incative
        Active
    End Enum

    ''' <summary>
    ''' Snapshot returned by OutConfiguration. Every text member holds the displayed text, so
    ''' InDownScale and InUpScale are in whatever temperature scale is on screen; Tag is never
    ''' filled there.
    ''' </summary>
    Structure Output_config_Stru
        Public AO_Function As String
        Public Drive As String
        Public DownScale As String
        Public Upscale As String
        Public URange As String
        Public ORange As String
        Public FltValue As String
        Public DFactor As String
        Public InDownScale As String
        Public InUpScale As String
        Public Tag As String
        Public FltMask As Short
        Public Type As String
    End Structure

#Region "Output Current Ranges"

    ''' <summary>
    ''' Allowed µA bounds per output value, read by GetRange for tooltips and by Out_Extract_Ranges
    ''' for Txt_Box_Parser.
    ''' </summary>
    Structure Out_I_RangesStru
        Dim Type As OutputValueEnum
        Dim Upper As Long
        Dim Lower As Long
        Sub New(ByVal _type As OutputValueEnum, ByVal _lower As Long, ByVal _upper As Long)
            Me.Type = _type
            Me.Lower = _lower
            Me.Upper = _upper
        End Sub
    End Structure

    Structure OutFunctionStruct
        Dim type As String
        Dim value As UShort
        Sub New(ByVal _type As String, ByVal _value As UShort)
            Me.type = _type
            Me.value = _value
        End Sub
    End Structure

    ''' <summary>
    ''' Every value type shares 0..24000 here, so the tooltips and the parser accept the same span
    ''' for all five fields.
    ''' </summary>
    Public OUT_I_ranges() As Out_I_RangesStru = { _
    New Out_I_RangesStru(OutputValueEnum.Downscale, 0, 24000), _
    New Out_I_RangesStru(OutputValueEnum.Upscale, 0, 24000), _
    New Out_I_RangesStru(OutputValueEnum.Underrange, 0, 24000), _
    New Out_I_RangesStru(OutputValueEnum.Overrange, 0, 24000), _
    New Out_I_RangesStru(OutputValueEnum.Flt_Value, 0, 24000) _
    }

    ''' <summary>
    ''' Name-to-code table used by Get_AO_Function and Set_AO_Function; names must match the combo
    ''' box items exactly, including case.
    ''' </summary>
    Public OutFunction() As OutFunctionStruct = _
    {New OutFunctionStruct("Temp1", 0), _
    New OutFunctionStruct("Temp2", 1), _
    New OutFunctionStruct("TempMean", 2), _
    New OutFunctionStruct("Temp1-Temp2", 3), _
    New OutFunctionStruct("Temp2-Temp1", 4), _
    New OutFunctionStruct("Maximum", 5), _
    New OutFunctionStruct("Minimum", 6), _
    New OutFunctionStruct("Redundancy", 7), _
    New OutFunctionStruct("Value1", 8), _
    New OutFunctionStruct("Value2", 9)}

#End Region

    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub

    Sub Initialization() 'Values initialization
        ' Splits the control name on "_" and keeps the second piece, so a name without an
        ' underscore throws IndexOutOfRangeException here.
        _OutputId = Me.Name.ToString.Split("_")(1)
        ' Selects CB_Drive index 1 (Source) and, through the setter, picks an output type by
        ' comparing the current level fields against the presets.
        _OutputType = 1
        _OutUnit = "[µA]"
        _InUnit = "°C"
        ' True makes the five output boxes read-only and grey, matching the preset type chosen
        ' below.
        Object_enabled_disabled(True, Color.Silver)
        CB_Function_Initialization()
        If CB_Output_Functions.Items.Count <> 0 Then CB_Output_Functions.SelectedIndex = 0
        ' The SelectedIndexChanged handler writes preset 1 (4000, 20000, 20800, 3600, 22000) into
        ' the five output fields. Ending here leaves those levels whatever the _OutputType
        ' assignment matched.
        CB_Output_Type.SelectedIndex = 1 'This line must be the last one
    End Sub

    ''' <summary>
    ''' Runs the three output-level checks in order and stops at the first failure, so at most one
    ''' message box appears. For example, equal downscale and upscale fails before either range
    ''' check runs.
    ''' </summary>
    Function Check() As Boolean
        If Output_upscale_downscale_check() = False Then
            Return False
        ElseIf Output_under_range_check() = False Then
            Return False
        ElseIf Output_Over_range_check() = False Then
            Return False
        Else : Return True
        End If
    End Function

    ''' <summary>
    ''' Default property: Me(OutputValueEnum value) gives X as the lower bound and Y as the upper.
    ''' Both are the µA values from OUT_I_ranges, independent of ChSensorFamily. A Type with
    ''' no row yields an empty PointF (0, 0).
    ''' </summary>
    Default ReadOnly Property GetRange(ByVal Reference As Object) As PointF
        Get
            ' The loop variable is Object, so I_range.Type and the comparison are resolved at run
            ' time.
            Dim _output_structure As New PointF
            For Each I_range As Object In OUT_I_ranges
                If I_range.Type = Reference Then
                    _output_structure.X = I_range.Lower
                    _output_structure.Y = I_range.Upper
                    Return _output_structure
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Validates one output box. Non-numeric text is replaced by "0" and False is returned, so the
    ''' caller keeps its stored level. Numeric text is converted, passed to Limits_check with the
    ''' bounds for Out, written back in display form, and True is returned.
    ''' </summary>
    Private Function Txt_Box_Parser(ByRef TextBox As TextBox, ByVal MsgSwitch As Boolean, ByVal Out As OutputValueEnum) As Boolean
        Dim Upper As Double
        Dim Lower As Double
        Dim TextBox_Value_limit As Double = 0
        Dim Fixed_Val As Object = Nothing
        If Not IsNumber(TextBox.Text.ToString) Then
            If MsgSwitch Then MsgBox("Only numeric values are permitted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Wrong value")
            TextBox.Text = CStr(TextBox_Value_limit)
            Return False
        End If
        ' Bounds for this value type; both stay 0 if no row matches.
        Out_Extract_Ranges(Lower, Upper, Out)
        ' Accepts either a comma or a dot as decimal separator before conversion.
        Fixed_Val = FromStringFormatNoSens(TextBox.Text.Replace(",", ".").Trim, 0, 1)
        Limits_check(Fixed_Val, Lower, Upper, MsgSwitch)
        ' The box always ends with the reformatted value, so the caller reads back normalised
        ' text.
        TextBox.Text = ToStringFormatNoSens(CLng(Fixed_Val), 1, 0)
        Return True
    End Function

    ''' <summary>
    ''' Bounds pass through FromStringFormatNoSens, the same conversion Txt_Box_Parser applies to the
    ''' value. When no row matches, Lower and Upper keep the caller's values.
    ''' </summary>
    Private Sub Out_Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, ByVal Out As OutputValueEnum)
        For Each Out_range As Out_I_RangesStru In OUT_I_ranges
            If Out = Out_range.Type Then
                Upper = CDbl(FromStringFormatNoSens(CStr(Out_range.Upper), 0, 1))
                Lower = CDbl(FromStringFormatNoSens(CStr(Out_range.Lower), 0, 1))
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refreshes everything derived from the current function. Output_Functions sets HeadId and the
    ''' family, and the input unit follows. Both input-range boxes are then validated by the owning
    ''' input panel without messages and stored through the scale checks, upper end first.
    ''' </summary>
    Sub InitializeValues()
        Dim Sensor_name As String = ""
        Output_Functions()
        _InUnit = GetSensorUnit(CUShort(HeadId), ChSensorFamily)
        If CDbl(HeadId) = 1 Then Sensor_name = Ch1Sens
        If CDbl(HeadId) = 2 Then Sensor_name = Ch2Sens
        ' Silent validation (False), since this runs without a user edit.
        TXT_Limits(TXT_DownScale, False)
        TXT_Limits(TXT_UpScale, False)
        UpScaleCheck()
        DownScaleCheck()
    End Sub

    ''' <summary>
    ''' Stores both input-range ends again so the boxes show the current temperature scale, then
    ''' refreshes the unit labels. Every branch ends in a _Input*Scale setter, which both stores the
    ''' Celsius integer and rewrites the box.
    ''' </summary>
    Private Sub LB_Update() 'This subroutine is only useful when an out of scale sensor is selected
        Dim FromC_FtoC As Object
        Dim FamilyTemp As FamilyEnum
        If CDbl(HeadId) = 1 Then FamilyTemp = Ch1SensFamiliy
        If CDbl(HeadId) = 2 Then FamilyTemp = Ch2SensFamiliy
        Select Case FamilyTemp
            Case FamilyEnum.TC, FamilyEnum.RTD
                ' In Celsius the stored values are already Celsius, so they are only reformatted
                ' and passed back through the setters.
                If TemperatureScale = TemperatureEnum.Celsius Then
                    _InputDownScale = ToStringFormat(CLng(In_DownScale))
                    _InputUpScale = ToStringFormat(CLng(In_UpScale))
                ElseIf TemperatureScale = TemperatureEnum.Fahrenheit And ChangeTemperatureScale = True Then
                    FromC_FtoC = CelsiusToFahrenheit(FromStringFormat(TXT_DownScale.Text.Trim))
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(FromC_FtoC)) ' L'IN_DownScale è definito in gradi Celsius internamente, ma viene convertito a Fahrenheit per la visualizzazione
                    FromC_FtoC = CelsiusToFahrenheit(FromStringFormat(TXT_UpScale.Text.Trim))
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(FromC_FtoC)) ' L'IN_UpScale è definito in gradi Celsius internamente, ma viene convertito a Fahrenheit per la visualizzazione
                ElseIf TemperatureScale = TemperatureEnum.Fahrenheit And ChangeTemperatureScale = False Then 'DEVE RESTARE QUI ALTRIMENTI SI HA UNA CONVERSIONE INTERNA ERRATA
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_DownScale.Text.Trim))) ' L'IN_DownScale è definito in gradi Celsius internamente, ma viene convertito a Fahrenheit per la visualizzazione
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_UpScale.Text.Trim)))
                End If
            ' Non-temperature families get no unit conversion; the stored integers are reformatted
            ' and stored again.
            Case Else
                _InputDownScale = ToStringFormat(CLng(In_DownScale))
                _InputUpScale = ToStringFormat(CLng(In_UpScale))
        End Select
        ' The unit comes from the cached ChSensorFamily, while the branch above used the family
        ' looked up from HeadId.
        _InUnit = GetSensorUnit(CUShort(HeadId), ChSensorFamily)
        LB_dScaleUnit.Text = "[" & _InUnit & "]"
        LB_uScaleUnit.Text = "[" & _InUnit & "]"
    End Sub

    ''' <summary>
    ''' Rebuilds the function list for the model in D5000ModelIndex; any other model index leaves
    ''' the list empty. It then reinstates the earlier function or picks a default, so call it
    ''' whenever either channel's sensor family changes.
    ''' </summary>
    Sub CB_Function_Initialization()
        CB_Output_Functions.Items.Clear()
        Select Case D5000ModelIndex
            Case 3 'D5072 Single
                D5072S()
            Case 4 'D5072 Dual
                D5072D()
            Case 5 'D5273 Single
                D5273S()
        End Select
        ' _Old_Out_funct stays Nothing until _Out_funct has been set once; before that, the first
        ' entry is simply selected.
        If IsNothing(_Old_Out_funct) = False Then
            HeadSensorChanged()
        Else
            If CB_Output_Functions.Items.Count <> 0 Then CB_Output_Functions.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Single-input model. Starts from the temperature list or the generic list according to
    ''' channel 1's family, then removes every entry that refers to channel 2 or combines both
    ''' channels. Each Contains test skips names the list lacks.
    ''' </summary>
    Private Sub D5072S()
        Select Case Ch1SensFamiliy
            Case FamilyEnum.TC, FamilyEnum.RTD
                For Each item As String In GlobalVars.TC_RTD_Funct
                    CB_Output_Functions.Items.Add(item)
                Next
            Case Else
                For Each item As String In GlobalVars.VLT_RES_POT_Funct
                    CB_Output_Functions.Items.Add(item)
                Next
        End Select
        If CB_Output_Functions.Items.Contains("Value2") Then
            CB_Output_Functions.Items.Remove("Value2")
        End If
        If CB_Output_Functions.Items.Contains("Temp2") Then
            CB_Output_Functions.Items.Remove("Temp2")
        End If
        If CB_Output_Functions.Items.Contains("TempMean") Then
            CB_Output_Functions.Items.Remove("TempMean")
        End If
        If CB_Output_Functions.Items.Contains("Temp1-Temp2") Then
            CB_Output_Functions.Items.Remove("Temp1-Temp2")
        End If
        If CB_Output_Functions.Items.Contains("Temp2-Temp1") Then
            CB_Output_Functions.Items.Remove("Temp2-Temp1")
        End If
        If CB_Output_Functions.Items.Contains("Maximum") Then
            CB_Output_Functions.Items.Remove("Maximum")
        End If
        If CB_Output_Functions.Items.Contains("Minimum") Then
            CB_Output_Functions.Items.Remove("Minimum")
        End If
        If CB_Output_Functions.Items.Contains("Redundancy") Then
            CB_Output_Functions.Items.Remove("Redundancy")
        End If
    End Sub

    ''' <summary>
    ''' Dual-input model. A TC on one channel with an RTD on the other is treated like two
    ''' temperature sensors and gets the temperature list. Other mixed families use MixedSensor, and
    ''' equal families use the list for that family.
    ''' </summary>
    Private Sub D5072D()
        If (Ch1SensFamiliy = FamilyEnum.TC And Ch2SensFamiliy = FamilyEnum.RTD) Or (Ch1SensFamiliy = FamilyEnum.RTD And Ch2SensFamiliy = FamilyEnum.TC) Then
            For Each item As String In GlobalVars.TC_RTD_Funct
                CB_Output_Functions.Items.Add(item)
            Next
        ElseIf Ch1SensFamiliy <> Ch2SensFamiliy Then 'Different sensor families on the two channels
            For Each item As String In GlobalVars.MixedSensor
                CB_Output_Functions.Items.Add(item)
            Next
            ' Families are compared by underlying value. Above 1 drops the channel's TempN entry
            ' and below 2 drops its ValueN entry, so exactly one of each channel's pair is removed
            ' whatever its family.
            If Ch1SensFamiliy > 1 Then CB_Output_Functions.Items.Remove("Temp1")
            If Ch2SensFamiliy > 1 Then CB_Output_Functions.Items.Remove("Temp2")
            If Ch1SensFamiliy < 2 Then CB_Output_Functions.Items.Remove("Value1")
            If Ch2SensFamiliy < 2 Then CB_Output_Functions.Items.Remove("Value2")
        ElseIf Ch1SensFamiliy = Ch2SensFamiliy Then 'Same sensor families on the two channels
            Select Case Ch1SensFamiliy
                Case FamilyEnum.TC, FamilyEnum.RTD
                    For Each item As String In GlobalVars.TC_RTD_Funct
                        CB_Output_Functions.Items.Add(item)
                    Next
                Case Else
                    For Each item As String In GlobalVars.VLT_RES_POT_Funct
                        CB_Output_Functions.Items.Add(item)
                    Next
            End Select
        End If
    End Sub

    Private Sub D5273S() 'Combobox initialization for D5273 Single
        CB_Output_Functions.Items.Add("Temp1")
        CB_Output_Functions.Items.Add("Value1")
    End Sub

    ''' <summary>
    ''' Raised for every committed edit in the panel. Pnl_OnAnyChange forwards the original sender,
    ''' so the listener can tell which control changed.
    ''' </summary>
    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OutputLow.LostFocus, TXT_OutputHigh.LostFocus, TXT_UnderRange.LostFocus, TXT_OverRange.LostFocus, TXT_FaultOutputValue.LostFocus, CB_Output_Type.SelectionChangeCommitted, CB_Output_Functions.SelectionChangeCommitted, CB_Drive.SelectionChangeCommitted, TXT_DownScale.LostFocus, TXT_UpScale.LostFocus, TXT_DFactor.LostFocus
        RaiseEvent OnAnyChange(sender, e)
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Writes the shared TemperatureScale and redraws this panel's input range.
    ''' ChangeTemperatureScale is raised only around the LB_Update call, telling its Fahrenheit
    ''' branch that the boxes still show Celsius. It is lowered again so later checks treat box text
    ''' as already in the new scale.
    ''' </summary>
    Public Property _TemperatureScale() As TemperatureEnum
        Get
            Return TemperatureScale
        End Get
        Set(ByVal Value As TemperatureEnum)
            TemperatureScale = Value
            ChangeTemperatureScale = True
            LB_Update()
            ChangeTemperatureScale = False
        End Set
    End Property

    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property

    ''' <summary>
    ''' Setting it also relabels the group box.
    ''' </summary>
    Property _OutputId() As String
        Get
            Return OutputId
        End Get
        Set(ByVal value As String)
            OutputId = value
            GB_Output.Text = OutputId
        End Set
    End Property

    Property _OutUnit() As String
        Get
            Return OutUnit
        End Get
        Set(ByVal Value As String)
            OutUnit = Value
        End Set
    End Property

    Property _InUnit() As String
        Get
            Return InUnit
        End Get
        Set(ByVal Value As String)
            InUnit = Value
        End Set
    End Property

    ''' <summary>
    ''' Each getter rebuilds the display text from the stored level, and each setter stores the
    ''' converted level and rewrites its box. Numeric assignments such as 4000.0 are turned into
    ''' text implicitly before conversion.
    ''' </summary>
    Public Property _OutputDownScale() As String
        Get
            Return ToStringFormatNoSens(CLng(Out_down), 1, 0)
        End Get
        Set(ByVal value As String)
            Out_down = FromStringFormatNoSens(value, 0, 1)
            TXT_OutputLow.Text = ToStringFormatNoSens(CLng(Out_down), 1, 0)
        End Set
    End Property

    Public Property _OutputUpScale() As String
        Get
            Return ToStringFormatNoSens(CLng(Out_up), 1, 0)
        End Get
        Set(ByVal value As String)
            Out_up = FromStringFormatNoSens(value, 0, 1)
            TXT_OutputHigh.Text = ToStringFormatNoSens(CLng(Out_up), 1, 0)
        End Set
    End Property

    Public Property _OutputUnderRange() As String
        Get
            Return ToStringFormatNoSens(CLng(Out_URange), 1, 0)
        End Get
        Set(ByVal value As String)
            Out_URange = FromStringFormatNoSens(value, 0, 1)
            TXT_UnderRange.Text = ToStringFormatNoSens(CLng(Out_URange), 1, 0)
        End Set
    End Property

    Public Property _OutputOverRange() As String
        Get
            Return ToStringFormatNoSens(CLng(Out_ORange), 1, 0)
        End Get
        Set(ByVal value As String)
            Out_ORange = FromStringFormatNoSens(value, 0, 1)
            TXT_OverRange.Text = ToStringFormatNoSens(CLng(Out_ORange), 1, 0)
        End Set
    End Property

    Public Property _OutputFaultValue() As String
        Get
            Return ToStringFormatNoSens(CLng(Out_Flt_Value), 1, 0)
        End Get
        Set(ByVal value As String)
            Out_Flt_Value = FromStringFormatNoSens(value, 0, 1)
            TXT_FaultOutputValue.Text = ToStringFormatNoSens(CLng(Out_Flt_Value), 1, 0)
        End Set
    End Property

    ''' <summary>
    ''' Stores the drive (0 Sink, 1 Source), selects it in CB_Drive, then recognises which preset
    ''' the current five levels form. The getters return text, compared with doubles by implicit
    ''' conversion. For example, 4000, 20000, over 20800, under 3600 and fault 22000 selects index
    ''' 1; any other combination selects 5. The table must match the values
    ''' CB_Output_Type_SelectedIndexChanged writes, because selecting an index runs that handler.
    ''' </summary>
    Property _OutputType() As UInt16
        Get
            Return Out_Type
        End Get
        Set(ByVal value As UInt16)
            Out_Type = value
            ' Setting the index CB_Drive already has raises no SelectedIndexChanged, so the call
            ' coming from CB_Drive_SelectedIndexChanged does not repeat.
            CB_Drive.SelectedIndex = value
            If _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20500.0 And _OutputUnderRange = 3800.0 And _OutputFaultValue = 3200.0 Then
                CB_Output_Type.SelectedIndex = 3
            ElseIf _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20500.0 And _OutputUnderRange = 3800.0 And _OutputFaultValue = 21600.0 Then
                CB_Output_Type.SelectedIndex = 4
            ElseIf _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20800.0 And _OutputUnderRange = 3600.0 And _OutputFaultValue = 22000.0 Then
                CB_Output_Type.SelectedIndex = 1
            ElseIf _OutputDownScale = 4000.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20800.0 And _OutputUnderRange = 3600.0 And _OutputFaultValue = 3200.0 Then
                CB_Output_Type.SelectedIndex = 0
            ElseIf _OutputDownScale = 0.0 And _OutputUpScale = 20000.0 And _OutputOverRange = 20800.0 And _OutputUnderRange = 0.0 And _OutputFaultValue = 22000.0 Then
                CB_Output_Type.SelectedIndex = 2
            Else
                CB_Output_Type.SelectedIndex = 5
            End If
        End Set
    End Property

    ''' <summary>
    ''' Takes display text and stores FromStringFormat's integer in In_DownScale. It then rewrites
    ''' the box from that integer: unchanged for Celsius and non-temperature families, converted to
    ''' Fahrenheit for TC and RTD when the scale is Fahrenheit. Callers therefore pass Celsius text
    ''' for TC and RTD; for a TC in Celsius, "25.3" stores 253 and shows "25.3".
    ''' </summary>
    Property _InputDownScale() As String
        Get
            Return In_DownScale
        End Get
        Set(ByVal value As String)
            TXT_DownScale.Text = value
            In_DownScale = FromStringFormat(value)
            Dim FamilyTemp As FamilyEnum
            ' A HeadId other than 1 or 2 leaves FamilyTemp at its default value.
            If CDbl(HeadId) = 1 Then FamilyTemp = Ch1SensFamiliy
            If CDbl(HeadId) = 2 Then FamilyTemp = Ch2SensFamiliy
            Select Case FamilyTemp
                Case FamilyEnum.TC, FamilyEnum.RTD
                    If TemperatureScale = TemperatureEnum.Celsius Then
                        TXT_DownScale.Text = ToStringFormat(CDbl(In_DownScale)) 'Conversion to Celsius when scale is Celsius
                    ElseIf TemperatureScale = TemperatureEnum.Fahrenheit Then
                        TXT_DownScale.Text = ToStringFormat(CelsiusToFahrenheit(CDbl(In_DownScale))) 'Conversion to Fahrenheit when scale is Fahrenheit
                    End If
                Case Else
                    TXT_DownScale.Text = ToStringFormat(CDbl(In_DownScale)) 'Conversion for an out of scale sensor 
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Same steps as _InputDownScale, for the upper end.
    ''' </summary>
    Property _InputUpScale() As String
        Get
            Return In_UpScale
        End Get
        Set(ByVal value As String)
            TXT_UpScale.Text = value
            In_UpScale = FromStringFormat(value) 'Conversion from displayed value to Celsius memorized internally
            Dim FamilyTemp As FamilyEnum
            If CDbl(HeadId) = 1 Then FamilyTemp = Ch1SensFamiliy
            If CDbl(HeadId) = 2 Then FamilyTemp = Ch2SensFamiliy
            Select Case FamilyTemp
                Case FamilyEnum.TC, FamilyEnum.RTD
                    If TemperatureScale = TemperatureEnum.Celsius Then
                        TXT_UpScale.Text = ToStringFormat(CDbl(In_UpScale)) 'Conversion from Celsius to Celsius for display
                    ElseIf TemperatureScale = TemperatureEnum.Fahrenheit Then
                        TXT_UpScale.Text = ToStringFormat(CelsiusToFahrenheit(CDbl(In_UpScale))) 'Conversion from Celsius to Fahrenheit for display
                    End If
                Case Else
                    TXT_UpScale.Text = ToStringFormat(CDbl(In_UpScale)) 'Conversion for an out of scale sensor 
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Stores the text as given; range limiting happens only in TXT_DFactor_Leave.
    ''' </summary>
    Property _DFactor() As String
        Get
            Return DFactor
        End Get
        Set(ByVal Value As String)
            DFactor = Value
            TXT_DFactor.Text = DFactor
        End Set
    End Property

    ''' <summary>
    ''' Selects Value in the combo box when it is listed, or clears the selection for Nothing;
    ''' otherwise the previous selection stays. _Old_Out_funct records what is actually selected,
    ''' not Value, and Output_Functions then updates HeadId, the family and Pnl_Faults.
    ''' </summary>
    Public Property _Out_funct() As String
        Get
            Return Out_funct
        End Get
        Set(ByVal Value As String)
            Out_funct = Value
            If Out_funct Is Nothing OrElse CB_Output_Functions.Items.Contains(Out_funct) Then CB_Output_Functions.SelectedItem = Out_funct
            _Old_Out_funct = CB_Output_Functions.SelectedItem
            Output_Functions()
        End Set
    End Property

    Private Property _Old_Out_funct() As String
        Get
            Return Old_Out_funct
        End Get
        Set(ByVal Value As String)
            Old_Out_funct = Value
        End Set
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' Called after the function list is rebuilt. Keeps the earlier function if the new list still
    ''' offers it. Otherwise it picks the single-channel function for HeadId by the cached family;
    ''' for example, HeadId "2" with an RTD gives Temp2. A default that is not listed is not
    ''' selected by the _Out_funct setter.
    ''' </summary>
    Private Sub HeadSensorChanged()
        If CB_Output_Functions.Items.Contains(_Old_Out_funct) Then
            _Out_funct = _Old_Out_funct
        Else
            Select Case ChSensorFamily
                Case FamilyEnum.TC, FamilyEnum.RTD
                    If CDbl(HeadId) = 1 Then _Out_funct = "Temp1"
                    If CDbl(HeadId) = 2 Then _Out_funct = "Temp2"
                Case Else
                    If CDbl(HeadId) = 1 Then _Out_funct = "Value1"
                    If CDbl(HeadId) = 2 Then _Out_funct = "Value2"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Runs before _Out_funct is updated, so _Old_Out_funct still names the previous function. The
    ''' mask is kept when no previous function is recorded and in the three cases tested below.
    ''' In any other case it is reset to 0 and
    ''' ObjEvents is called on Pnl_Faults.
    ''' </summary>
    Private Sub OutputFunctionChanged()
        If IsNothing(_Old_Out_funct) Then Exit Sub
        Dim New_Out_funct As String = Convert.ToString(CB_Output_Functions.SelectedItem)
        ' Temp1 to Value1 keeps the mask (both contain "1"), and Maximum to Minimum keeps it
        ' (neither has a digit). TempMean to Temp2 or Temp1 to Temp2 resets it. Temp1-Temp2
        ' contains both digits, so moving from it to either single channel keeps the mask.
        If New_Out_funct.Contains("1") And _Old_Out_funct.Contains("1") Then
            Exit Sub
        ElseIf New_Out_funct.Contains("2") And _Old_Out_funct.Contains("2") Then
            Exit Sub
        ElseIf Not New_Out_funct.Contains("1") And Not _Old_Out_funct.Contains("1") And Not New_Out_funct.Contains("2") And Not _Old_Out_funct.Contains("2") Then
            Exit Sub
        Else
            Pnl_Faults._FaultMask = 0
            Pnl_Faults.ObjEvents()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the code for a function name; an unknown name returns 0, the same code as Temp1.
    ''' </summary>
    Friend Function Get_AO_Function(ByVal _type As String) As UInt16
        For Each Out As OutFunctionStruct In OutFunction
            If Out.type = _type Then Return Out.value
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Reverse lookup; a code outside 0..9 returns Nothing.
    ''' </summary>
    Friend Function Set_AO_Function(ByVal value As UInt16) As String
        For Each Out As OutFunctionStruct In OutFunction
            If Out.value = value Then Return Out.type
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the configuration from what the controls currently show, plus the fault mask from
    ''' Pnl_Faults. Each of the three combo boxes must have a selection: SelectedItem is used
    ''' late-bound, and Nothing there throws NullReferenceException.
    ''' </summary>
    Public Function OutConfiguration() As Output_config_Stru
        Dim Tmp As New Output_config_Stru
        Tmp.AO_Function = CB_Output_Functions.SelectedItem.Trim
        Tmp.Drive = CB_Drive.SelectedItem.Trim
        Tmp.Type = CB_Output_Type.SelectedItem.Trim
        Tmp.DownScale = TXT_OutputLow.Text.Trim
        Tmp.Upscale = TXT_OutputHigh.Text.Trim
        Tmp.URange = TXT_UnderRange.Text.Trim
        Tmp.ORange = TXT_OverRange.Text.Trim
        Tmp.FltValue = TXT_FaultOutputValue.Text.Trim
        Tmp.DFactor = TXT_DFactor.Text.Trim
        Tmp.InDownScale = TXT_DownScale.Text.Trim
        Tmp.InUpScale = TXT_UpScale.Text.Trim
        Tmp.FltMask = Pnl_Faults._FaultMask
        Return Tmp
    End Function

#End Region

#Region "Enabled or disabled fields"

    ''' <summary>
    ''' _enabled True means read-only, so Initialization and the presets pass True and the custom
    ''' scale passes False.
    ''' </summary>
    Private Sub Object_enabled_disabled(ByVal _enabled As Boolean, ByVal BColor As Color) 'Objects enabled or disabled function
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
#End Region

#Region "MouseEnter"

    ''' <summary>
    ''' Tooltips show the allowed span from OUT_I_ranges, for example "0 ÷ 24000 [µA]" after
    ''' Initialization. Read-only preset boxes are skipped.
    ''' </summary>
    Private Sub TXT_OutputLow_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OutputLow.MouseEnter
        If TXT_OutputLow.ReadOnly Then Exit Sub
        Dim Limits As PointF = Me.GetRange(OutputValueEnum.Downscale)
        Output_ToolTip.SetToolTip(TXT_OutputLow, Limits.X & " ÷ " & Limits.Y & " " & _OutUnit)
    End Sub

    Private Sub TXT_OutputHigh_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OutputHigh.MouseEnter
        If TXT_OutputHigh.ReadOnly Then Exit Sub
        Dim Limits As PointF = Me.GetRange(OutputValueEnum.Upscale)
        Output_ToolTip.SetToolTip(TXT_OutputHigh, Limits.X & " ÷ " & Limits.Y & " " & _OutUnit)
    End Sub

    Private Sub TXT_UnderRange_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_UnderRange.MouseEnter
        If TXT_UnderRange.ReadOnly Then Exit Sub
        Dim Limits As PointF = Me.GetRange(OutputValueEnum.Underrange)
        Output_ToolTip.SetToolTip(TXT_UnderRange, Limits.X & " ÷ " & Limits.Y & " " & _OutUnit)
    End Sub

    Private Sub TXT_OverRange_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OverRange.MouseEnter
        If TXT_OverRange.ReadOnly Then Exit Sub
        Dim Limits As PointF = Me.GetRange(OutputValueEnum.Overrange)
        Output_ToolTip.SetToolTip(TXT_OverRange, Limits.X & " ÷ " & Limits.Y & " " & _OutUnit)
    End Sub

    Private Sub TXT_FaultOutputValue_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_FaultOutputValue.MouseEnter
        If TXT_FaultOutputValue.ReadOnly Then Exit Sub
        Dim Limits As PointF = Me.GetRange(OutputValueEnum.Flt_Value)
        Output_ToolTip.SetToolTip(TXT_FaultOutputValue, Limits.X & " ÷ " & Limits.Y & " " & _OutUnit)
    End Sub

    ''' <summary>
    ''' Both input-range boxes share ToolTipCfg, whose text depends on the channel's sensor.
    ''' </summary>
    Private Sub TXT_DownScale_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DownScale.MouseEnter
        Output_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_DownScale)
    End Sub

    Private Sub TXT_UpScale_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_UpScale.MouseEnter
        Output_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_UpScale)
    End Sub

    ''' <summary>
    ''' Matches the 0..30 bounds applied in TXT_DFactor_Leave.
    ''' </summary>
    Private Sub TXT_DFactor_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DFactor.MouseEnter
        Output_ToolTip.ToolTipTitle = "Allowed Values"
        Output_ToolTip.SetToolTip(TXT_DFactor, "0 to 30")
    End Sub

    ''' <summary>
    ''' Chooses the range text. When the function spans both channels it uses the ExtraSens limits.
    ''' Otherwise it uses the Sensors entry whose name equals the channel's sensor name, with
    ''' Tmin/Tmax for TC and RTD and tMinC/tMaxC for other families. If no entry matches, the
    ''' tooltip is left unchanged.
    ''' </summary>
    Private Sub ToolTipCfg(ByVal TXT As TextBox)
        Dim Sensor_name As String = ""
        If CDbl(HeadId) = 1 Then Sensor_name = Ch1Sens
        If CDbl(HeadId) = 2 Then Sensor_name = Ch2Sens
        If ExtraSensRng Then
            Output_ToolTip.SetToolTip(TXT, CStr(ExtraSens.tMinC) & " to " & CStr(ExtraSens.tMaxC))
        Else
            For Each sens As SensorStruct In Sensors
                If sens.name = Sensor_name.Trim Then
                    Select Case ChSensorFamily
                        Case FamilyEnum.TC, FamilyEnum.RTD
                            Output_ToolTip.SetToolTip(TXT, sens.Tmin & " to " & sens.Tmax)
                        Case Else
                            Output_ToolTip.SetToolTip(TXT, sens.tMinC & " to " & sens.tMaxC)
                    End Select
                End If
            Next
        End If
    End Sub

#End Region

#Region "Check"

    ''' <summary>
    ''' Parsing uses the en-US culture, so the getter text must use a dot as decimal separator; a
    ''' comma would be read as a group separator.
    ''' </summary>
    Private Function Output_upscale_downscale_check() As Boolean
        Dim _OutDnScale As Double = Double.Parse(_OutputDownScale, New CultureInfo("en-US"))
        Dim _OutUpScale As Double = Double.Parse(_OutputUpScale, New CultureInfo("en-US"))
        If _OutDnScale = _OutUpScale Then
            MsgBox("Downscale and upscale values mustn't be equal. " & Chr(13) & Chr(10) & "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Output upscale\downscale")
            Return False
        End If
        Return True
    End Function

    Private Function Output_under_range_check() As Boolean
        Dim _OutDnScale As Double = Double.Parse(_OutputDownScale, New CultureInfo("en-US"))
        Dim _OutUpScale As Double = Double.Parse(_OutputUpScale, New CultureInfo("en-US"))
        Dim _OutUnderRange As Double = Double.Parse(_OutputUnderRange, New CultureInfo("en-US"))
        ' Using the smaller end lets reversed scales pass. For example, downscale 20000, upscale
        ' 4000 and under range 3600 passes, since 3600 ≤ 4000.
        If _OutUnderRange > Math.Min(_OutDnScale, _OutUpScale) Then
            MsgBox("Under range must be equal or lower than upscale and downscale values. " & Chr(13) & Chr(10) & "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Under range value")
            Return False
        End If
        Return True
    End Function

    Private Function Output_Over_range_check() As Boolean
        Dim _OutDnScale As Double = Double.Parse(_OutputDownScale, New CultureInfo("en-US"))
        Dim _OutUpScale As Double = Double.Parse(_OutputUpScale, New CultureInfo("en-US"))
        Dim _OutOverRange As Double = Double.Parse(_OutputOverRange, New CultureInfo("en-US"))
        ' For preset 1, over range 20800 against max(4000, 20000) = 20000 passes; 19000 would
        ' fail.
        If _OutOverRange < Math.Max(_OutDnScale, _OutUpScale) Then
            MsgBox("Over range must be equal or greater than upscale and downscale values. " & Chr(13) & Chr(10) & "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Over range value")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Stores the downscale box into In_DownScale, in Celsius for TC and RTD. ChSensorFamily is
    ''' refreshed from HeadId before the branch. Every branch ends in the _InputDownScale setter,
    ''' which rewrites the box in the current scale.
    ''' </summary>
    Private Sub DownScaleCheck()
        TXT_DownScale.Text = ToStringFormat(CLng(TXT_DownScale.Text))
        If CDbl(HeadId) = 1 Then ChSensorFamily = Ch1SensFamiliy
        If CDbl(HeadId) = 2 Then ChSensorFamily = Ch2SensFamiliy
        Select Case ChSensorFamily
            Case FamilyEnum.TC, FamilyEnum.RTD
                If TemperatureScale = TemperatureEnum.Celsius Then
                    _InputDownScale = TXT_DownScale.Text.Trim 'Conversion from textbox value to internal celsius value
                ElseIf TemperatureScale = TemperatureEnum.Fahrenheit And ChangeTemperatureScale = True Then 'Conversion from Fahrenheit to Celsius before internal celsius memorization
                    Dim FromC_FtoC As Object = CelsiusToFahrenheit(FromStringFormat(TXT_DownScale.Text.Trim))
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(FromC_FtoC)) 'Memorization of internal celsius value           
                ElseIf TemperatureScale = TemperatureEnum.Fahrenheit And ChangeTemperatureScale = False Then 'Conversion to Celsius
                    _InputDownScale = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_DownScale.Text.Trim))) 'Memorization of internal celsius value
                End If
            Case Else
                _InputDownScale = TXT_DownScale.Text.Trim
        End Select
    End Sub

    ''' <summary>
    ''' Same steps as DownScaleCheck, for the upper end.
    ''' </summary>
    Private Sub UpScaleCheck()
        TXT_UpScale.Text = ToStringFormat(CLng(TXT_UpScale.Text))
        If CDbl(HeadId) = 1 Then ChSensorFamily = Ch1SensFamiliy
        If CDbl(HeadId) = 2 Then ChSensorFamily = Ch2SensFamiliy
        Select Case ChSensorFamily
            Case FamilyEnum.TC, FamilyEnum.RTD
                If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                    _InputUpScale = TXT_UpScale.Text.Trim 'Conversion from textbox value to internal celsius value
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And ChangeTemperatureScale = True Then 'Conversion from Fahrenheit to Celsius before internal celsius memorization
                    Dim FromC_FtoC As Object = CelsiusToFahrenheit(FromStringFormat(TXT_UpScale.Text.Trim))
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(FromC_FtoC)) 'Memorization of internal celsius value 
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And ChangeTemperatureScale = False Then 'Conversion to Celsius
                    _InputUpScale = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_UpScale.Text.Trim))) 'Memorization of internal celsius value
                End If
            Case Else
                _InputUpScale = TXT_UpScale.Text.Trim
        End Select
    End Sub

#End Region

#Region "IO parameters initialization"

    ''' <summary>
    ''' Maps the selected function to a channel. Single-channel functions fix HeadId to 1 or 2, and
    ''' combined ones take it from the last character of _OutputId. Pnl_Faults then gets the
    ''' channel, the ID, and a check-box rebuild, in that order. A selection not listed here leaves
    ''' HeadId as it was.
    ''' </summary>
    Private Sub Output_Functions()
        If CB_Output_Functions.SelectedItem = "Temp1" Then 'Head connected to Input1
            HeadId = CStr(1)
            Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Ch1
        ElseIf CB_Output_Functions.SelectedItem = "Temp2" Then 'Head connected to Input2
            Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Ch2
            HeadId = CStr(2)
        ElseIf CB_Output_Functions.SelectedItem = "TempMean" Then 'Head connected to Input1 and Input2
            ' For example, _OutputId "Out2" (length 4) with Remove(0, 3) leaves "2".
            HeadId = _OutputId.Remove(0, _OutputId.Length - 1)
            Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Both
        ElseIf CB_Output_Functions.SelectedItem = "Temp1-Temp2" Then 'Head connected to Input1 and Input2
            HeadId = _OutputId.Remove(0, _OutputId.Length - 1)
            Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Both
        ElseIf CB_Output_Functions.SelectedItem = "Temp2-Temp1" Then 'Head connected to Input1 and Input2
            HeadId = _OutputId.Remove(0, _OutputId.Length - 1)
            Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Both
        ElseIf CB_Output_Functions.SelectedItem = "Maximum" Then 'Head connected to Input1 or Input2
            HeadId = _OutputId.Remove(0, _OutputId.Length - 1)
            ' HeadId "2" gives 1 here; the number is assigned directly rather than through a
            ' ChannelEnum name.
            Pnl_Faults._OutputFunction = Convert.ToUInt16(HeadId) - 1
        ElseIf CB_Output_Functions.SelectedItem = "Minimum" Then 'Head connected to Input1 or Input2
            HeadId = _OutputId.Remove(0, _OutputId.Length - 1)
            Pnl_Faults._OutputFunction = Convert.ToUInt16(HeadId) - 1
        ElseIf CB_Output_Functions.SelectedItem = "Redundancy" Then 'Head connected to Input1 or Input2
            HeadId = _OutputId.Remove(0, _OutputId.Length - 1)
            Pnl_Faults._OutputFunction = Convert.ToUInt16(HeadId) - 1
        ElseIf CB_Output_Functions.SelectedItem = "Value1" Then 'Head connected to Input1
            HeadId = CStr(1)
            Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Ch1
        ElseIf CB_Output_Functions.SelectedItem = "Value2" Then 'Head connected to Input2
            HeadId = CStr(2)
            Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Ch2
        End If
        ' Redisplays the input range for the new HeadId before the family and fault settings are
        ' pushed.
        LB_Update()
        If CDbl(HeadId) = 1 Then ChSensorFamily = Ch1SensFamiliy 'Getting sensor family used on single head or single input
        If CDbl(HeadId) = 2 Then ChSensorFamily = Ch2SensFamiliy  'Getting sensor family used on single head or single input
        Pnl_Faults._OutputId = HeadId
        Pnl_Faults.CheckBoxes_settings()
        If Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Both Then ' When at least one extrasensor is used two object will be activated
            SetExtraSens()
            ' Switches ToolTipCfg to the ExtraSens limits.
            ExtraSensRng = True
        Else : ExtraSensRng = False
        End If
    End Sub

    ''' <summary>
    ''' Wired to SelectionChangeCommitted, so it runs only on a user choice, not when code sets the
    ''' selection. Order matters: Output_Functions updates HeadId first. OutputFunctionChanged
    ''' compares against _Old_Out_funct before the _Out_funct assignment overwrites it. Only then is
    ''' the input range validated again for the new channel.
    ''' </summary>
    Private Sub CB_Output_Functions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Output_Functions.SelectionChangeCommitted
        ' While SkipAllEvents is True, nothing is recalculated.
        If GlobalVars.SkipAllEvents = True Then Exit Sub
        Output_Functions()
        OutputFunctionChanged()
        _Out_funct = CB_Output_Functions.SelectedItem
        TXT_Limits(TXT_DownScale, False) 'Initialization of downscale and upscale range, this values depend on input sensor function 
        TXT_Limits(TXT_UpScale, False)
        UpScaleCheck()
        DownScaleCheck()
    End Sub

    ''' <summary>
    ''' Handles SelectedIndexChanged, so it also runs when code sets the index (Initialization and
    ''' the _OutputType setter). Presets 0 to 4 write fixed levels and lock the boxes. Index 5 only
    ''' unlocks them, keeping the current levels as the custom starting point.
    ''' </summary>
    Private Sub CB_Output_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Output_Type.SelectedIndexChanged
        If GlobalVars.SkipAllEvents = True Then Exit Sub
        Select Case CB_Output_Type.SelectedIndex
            Case 0 '4-20 mA Low
                Object_enabled_disabled(True, Color.Silver) 'If custom scale is deselected textboxes are filled and disabled
                ' Levels are in µA: 4000 is 4 mA and 20000 is 20 mA.
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20800.0
                _OutputUnderRange = 3600.0
                _OutputFaultValue = 3200.0
            Case 1 '4-20 mA High
                Object_enabled_disabled(True, Color.Silver) 'If custom scale is deselected textboxes are filled and disabled 
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20800.0
                _OutputUnderRange = 3600.0
                _OutputFaultValue = 22000.0
            Case 2 '0-20 mA High
                Object_enabled_disabled(True, Color.Silver) 'If custom scale is deselected textboxes are filled and disabled 
                _OutputDownScale = 0.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20800.0
                _OutputUnderRange = 0.0
                _OutputFaultValue = 22000.0
            Case 3 '4-20 mA NE43 Low
                Object_enabled_disabled(True, Color.Silver) 'If custom scale is deselected textboxes are filled and disabled 
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20500.0
                _OutputUnderRange = 3800.0
                _OutputFaultValue = 3200.0
            Case 4 '4-20 mA NE43 High
                Object_enabled_disabled(True, Color.Silver) 'If custom scale is deselected textboxes are filled and disabled
                _OutputDownScale = 4000.0
                _OutputUpScale = 20000.0
                _OutputOverRange = 20500.0
                _OutputUnderRange = 3800.0
                _OutputFaultValue = 21600.0
            Case 5 'Custom Scale
                Object_enabled_disabled(False, Color.White) 'Textboxes are enabled 
        End Select
    End Sub

    ''' <summary>
    ''' Any index other than 0 or 1 is ignored. Assigning _OutputType also detects the preset type
    ''' again from the current levels.
    ''' </summary>
    Private Sub CB_Drive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Drive.SelectedIndexChanged
        If GlobalVars.SkipAllEvents = True Then Exit Sub
        Select Case CB_Drive.SelectedIndex
            Case 0 'Sink
                _OutputType = 0
            Case 1 'Source
                _OutputType = 1
        End Select
    End Sub
#End Region

#Region "Scale limits"

    ''' <summary>
    ''' Hands range checking to the input panel for HeadId through the late-bound parent. Nothing
    ''' happens if no parent is set or HeadId is neither "1" nor "2"; Msg is passed on unchanged.
    ''' </summary>
    Private Sub TXT_Limits(ByRef txt As TextBox, ByVal Msg As Boolean) 'Range's limits
        If IsNothing(Parent_pnl) = True Then Exit Sub
        Select Case HeadId
            Case CStr(1)
                Parent_pnl.Pnl_Input1.Txt_Box_Parser(txt, Msg)
            Case CStr(2)
                Parent_pnl.Pnl_Input2.Txt_Box_Parser(txt, Msg)
        End Select
    End Sub

#End Region

#Region "TextBox KeyPress"

    Private Sub TXT_OutputLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OutputLow.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_OutputHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OutputHigh.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_UnderRange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_UnderRange.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_OverRange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_OverRange.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_FaultOutputValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_FaultOutputValue.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    ''' <summary>
    ''' TC, RTD and VLT use the filter that also allows a sign, and other families the positive-only
    ''' one. The choice follows the cached ChSensorFamily, which is current only after
    ''' Output_Functions or a scale check has run.
    ''' </summary>
    Private Sub TXT_DownScale_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_DownScale.KeyPress
        Select Case ChSensorFamily
            Case FamilyEnum.TC, FamilyEnum.RTD, FamilyEnum.VLT
                GlobalVars.TXT_Positive_Negative_Numbers(e) 'Negative value is well accepted
            Case Else
                GlobalVars.TXT_Positive_Numbers(e)
        End Select
    End Sub

    Private Sub TXT_UpScale_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_UpScale.KeyPress
        Select Case ChSensorFamily
            Case FamilyEnum.TC, FamilyEnum.RTD, FamilyEnum.VLT
                GlobalVars.TXT_Positive_Negative_Numbers(e) 'Negative value is well accepted
            Case Else
                GlobalVars.TXT_Positive_Numbers(e)
        End Select
    End Sub

    Private Sub TXT_DFactor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_DFactor.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub
#End Region

#Region "KeyPress lostfocus"

    ''' <summary>
    ''' A user edit is validated with messages by the input panel, then stored as Celsius by
    ''' DownScaleCheck.
    ''' </summary>
    Private Sub TXT_DownScale_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DownScale.LostFocus
        TXT_Limits(TXT_DownScale, True)
        DownScaleCheck()
    End Sub

    Private Sub TXT_UpScale_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_UpScale.LostFocus
        TXT_Limits(TXT_UpScale, True)
        UpScaleCheck()
    End Sub

    ''' <summary>
    ''' Parses and stores first, then checks, so the check reads the new level. A failed check only
    ''' shows a message and keeps the value.
    ''' </summary>
    Private Sub TXT_OutputLow_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OutputLow.LostFocus
        Output_low(True)
        Output_upscale_downscale_check()
    End Sub

    Private Sub TXT_OutputHigh_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OutputHigh.LostFocus
        Output_high(True)
        Output_upscale_downscale_check()
    End Sub

    Private Sub TXT_UnderRange_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_UnderRange.LostFocus
        URange(True)
        Output_under_range_check()
    End Sub

    Private Sub TXT_OverRange_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OverRange.LostFocus
        ORange(True)
        Output_Over_range_check()
    End Sub

    ''' <summary>
    ''' The fault level is not cross-checked against the other levels.
    ''' </summary>
    Private Sub TXT_FaultOutputValue_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_FaultOutputValue.LostFocus
        Flt_out(True)
    End Sub

    ''' <summary>
    ''' The comma is turned into a dot before Limits_check with bounds 0 and 30.
    ''' TXT_DFactor_LostFocus also handles this event and assigns the trimmed box text.
    ''' </summary>
    Private Sub TXT_DFactor_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DFactor.LostFocus
        Dim DFactor_Value As Object = TXT_DFactor.Text.Replace(",", ".")
        Limits_check(DFactor_Value, 0, 30, True)
        _DFactor = DFactor_Value
    End Sub

    ''' <summary>
    ''' Output_low and its four siblings update the stored level only when Txt_Box_Parser returns
    ''' True. On non-numeric text the box shows "0" but the stored level is unchanged.
    ''' </summary>
    Private Sub Output_low(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_OutputLow, Msg, OutputValueEnum.Downscale) = True Then _OutputDownScale = TXT_OutputLow.Text.Trim
    End Sub

    Private Sub Output_high(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_OutputHigh, Msg, OutputValueEnum.Upscale) = True Then _OutputUpScale = TXT_OutputHigh.Text.Trim
    End Sub

    Private Sub URange(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_UnderRange, Msg, OutputValueEnum.Underrange) = True Then _OutputUnderRange = TXT_UnderRange.Text.Trim
    End Sub

    Private Sub ORange(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_OverRange, Msg, OutputValueEnum.Overrange) = True Then _OutputOverRange = TXT_OverRange.Text.Trim
    End Sub

    Private Sub Flt_out(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_FaultOutputValue, Msg, OutputValueEnum.Flt_Value) = True Then _OutputFaultValue = TXT_FaultOutputValue.Text.Trim
    End Sub

    Private Sub TXT_DFactor_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DFactor.LostFocus
        _DFactor = TXT_DFactor.Text.Trim
    End Sub

#End Region

#Region "Output Conversion Functions"

    ''' <summary>
    ''' Turns a scaled integer into display text using the cached ChSensorFamily. The value is
    ''' divided by 10^fractionPartSize and rounded, then integerPartSize digits go after the point.
    ''' TC 253 gives "25.3". VLT 12345 gives 1234.5, which rounds half-to-even to 1234 and shows
    ''' "12.34". POT 12345 gives "1.2".
    ''' </summary>
    Function ToStringFormat(ByVal value As Long) As String
        Dim fractionPartValue As Long
        Dim integerPartValue As Long
        Dim fractionPartSize As UShort
        Dim integerPartSize As UShort
        ' A family not listed here leaves both sizes 0: no division and no decimal point.
        Select Case ChSensorFamily
            Case FamilyEnum.TC
                fractionPartSize = 0
                integerPartSize = 1
            Case FamilyEnum.RTD
                fractionPartSize = 0
                integerPartSize = 1
            Case FamilyEnum.POT
                fractionPartSize = 3
                integerPartSize = 1
            Case FamilyEnum.VLT
                fractionPartSize = 1
                integerPartSize = 2
            Case FamilyEnum.RES
                fractionPartSize = 1
                integerPartSize = 2
        End Select
        ' value is a Long, so the rounded quotient is stored as an integer.
        value = System.Math.Round(value / 10 ^ fractionPartSize)
        ' integerPartValue holds only the sign here; the digits come from the absolute value.
        integerPartValue = Math.Sign(value)
        fractionPartValue = Math.Abs(value)
        Dim s As String = Convert.ToString(fractionPartValue)
        If integerPartSize > 0 Then
            ' Pads with zeros so at least one digit stays before the point. For TC, -5 becomes
            ' "05", then "0.5", then "-0.5"; 0 becomes "0.0".
            While s.Length < integerPartSize + 1
                s = "0" & s
            End While
            s = Strings.Left(s, s.Length - integerPartSize) & "." & Mid(s, s.Length - integerPartSize + 1, integerPartSize)
        End If
        If integerPartValue < 0 Then s = "-" & s
        Return s
    End Function

    ''' <summary>
    ''' Inverse of ToStringFormat for the cached family. It keeps integerPartSize digits after the
    ''' point (padding with zeros and cutting extra ones), joins them to the whole part and
    ''' multiplies by 10^fractionPartSize. TC "25.3" gives 253 and "25" gives 250. VLT "12.34" gives
    ''' 12340, so ToStringFormat's rounding is not undone. The result is returned untyped.
    ''' </summary>
    Function FromStringFormat(ByVal s As String)
        Dim integerPartSize As UShort
        Dim fractionPartSize As UShort
        Dim espV As Long
        Select Case ChSensorFamily
            Case FamilyEnum.TC
                fractionPartSize = 0
                integerPartSize = 1
            Case FamilyEnum.RTD
                fractionPartSize = 0
                integerPartSize = 1
            Case FamilyEnum.POT
                fractionPartSize = 3
                integerPartSize = 1
            Case FamilyEnum.VLT
                fractionPartSize = 1
                integerPartSize = 2
            Case FamilyEnum.RES
                fractionPartSize = 1
                integerPartSize = 2
        End Select
        Try
            ' Both separators are accepted. "1.234.5" splits into three pieces, and the third is
            ' ignored.
            s = s.Replace(",", ".")
            Dim StringArray() As String = s.Split(".")
            ' ".5" has an empty whole part, read as 0. "-0.5" keeps its sign in "-05" and gives -5
            ' for TC.
            If StringArray(0) = "" Then StringArray(0) = "0"
            If StringArray.Length > 1 Then
                StringArray(1) += ("000000000000")
                StringArray(1) = Mid(StringArray(1), 1, integerPartSize)
                s = StringArray(0) + StringArray(1)
            Else
                s = StringArray(0)
                For Index As Integer = 0 To integerPartSize - 1
                    s += ("0")
                Next
            End If
            espV = System.Convert.ToInt64(s)
            espV *= 10 ^ fractionPartSize
        Catch ex As Exception
            espV = 0
        End Try
        ' Clamped to the Int32 range.
        If espV > 2147483647 Then espV = 2147483647
        If espV < -2147483648 Then espV = -2147483648
        Return espV
    End Function
#End Region

End Class
