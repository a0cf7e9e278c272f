' Backs a panel for one analog output. It keeps the output's id and units, and translates
' output-function names to numeric codes and back through the OutFunction table. It forwards
' changes from the embedded Pnl_Faults panel as its own OnAnyChange, and OutConfiguration packs
' that panel's fault mask. ToStringFormat and FromStringFormat convert between scaled integers and
' decimal text, using exponents chosen by ChSensorFamily.
Imports CommonDll

Public Class Pnl_Output

    Public Structure Output_config_Stru
        Dim FltMask As Short
    End Structure


    Private DFactor As String
    Private OutputId As String
    Private UnitOfMeasure As String
    Private InLow As String = "IN"
    Private InHigh As String = "IN"
    Private In_down As String
    Private In_up As String
    Private Out_down As String
    Private Out_up As String
    Private Out_URange As String
    Private Out_ORange As String
    Private Out_Flt_Value As String


    Private Out_Flt As OutputFaultEnum
    Private Out_Type As UShort
    Private Out_Value As OutputValueEnum


    Private In_UpScale As String = "0"
    Private In_DownScale As String = "0"
    Private OutUnit As String = "µA"
    Private InUnit As String = ""

    Private Parent_pnl As Object = Nothing
    Private HeadId As String = 1

    Private Out_funct As String
    Private Old_Out_funct As String
    Private ChSensorFamily As GlobalVars.FamilyEnum
    Public Structure OutFunctionStruct
        Dim type As String
        Dim value As UShort
        Public Sub New(ByVal _type As String, ByVal _value As UShort)
            Me.type = _type
            Me.value = _value
        End Sub
    End Structure

    Public Structure Out_I_RangesStru
        Dim Type As OutputValueEnum
        Dim Upper As Long
        Dim Lower As Long
        Public Sub New(ByVal _type As OutputValueEnum, ByVal _lower As Long, ByVal _upper As Long)
            Me.Type = _type
            Me.Lower = _lower
            Me.Upper = _upper
        End Sub
    End Structure
    Public Enum OutputValueEnum
        Downscale = 0
        Upscale = 1
        Underrange = 2
        Overrange = 3
        Flt_Value = 4
      
    End Enum
    Private Enum OutputTypeEnum
        _4_20_Low = 0
        _4_20_High = 1
        _0_20_High = 2
        _4_20_NE43_Low = 3
        _4_20_NE43_High = 4
        Custom_Scale = 5
    End Enum
    Private Enum OutputFaultEnum
        Incative = 0
        Active = 1
    End Enum
    ''' <summary>
    ''' Five entries, one per OutputValueEnum member in enum order, so an entry's array index equals
    ''' its Type value; every entry allows 0 to 24000.
    ''' </summary>
    Public OUT_I_ranges() As Out_I_RangesStru = { _
        New Out_I_RangesStru(OutputValueEnum.Downscale, 0, 24000), _
        New Out_I_RangesStru(OutputValueEnum.Upscale, 0, 24000), _
        New Out_I_RangesStru(OutputValueEnum.Underrange, 0, 24000), _
        New Out_I_RangesStru(OutputValueEnum.Overrange, 0, 24000), _
        New Out_I_RangesStru(OutputValueEnum.Flt_Value, 0, 24000)}
   
    ''' <summary>
    ''' Name/code pairs searched in both directions by Get_AO_Function and Set_AO_Function; each
    ''' name and each code appears once, so "TempMean" gives 2 and 2 gives "TempMean".
    ''' </summary>
    Public OutFunction() As OutFunctionStruct = { _
    New OutFunctionStruct("Temp1", 0), _
    New OutFunctionStruct("Temp2", 1), _
    New OutFunctionStruct("TempMean", 2), _
    New OutFunctionStruct("Temp1-Temp2", 3), _
    New OutFunctionStruct("Temp2-Temp1", 4), _
    New OutFunctionStruct("Maximum", 5), _
    New OutFunctionStruct("Minimum", 6), _
    New OutFunctionStruct("Redundancy", 7), _
    New OutFunctionStruct("Value1", 8), _
    New OutFunctionStruct("Value2", 9), _
    New OutFunctionStruct("Compensation1", 10), _
    New OutFunctionStruct("Compensation2", 11)}

    Private ExtraSensRng As Boolean = False

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CustomEvents()
    End Sub

    Public Sub Initialization()
        ' The id is the text after the first underscore of the control name, so "Pnl_2" gives "2";
        ' a name with no underscore leaves no index 1 and throws. Setting _OutputId also shows the
        ' id as the group box caption.
        _OutputId = Me.Name.ToString().Split("_")(1)
        _OutUnit = "[µA]"
        _InUnit = "°C"
    End Sub

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pnl_Faults.OnAnyChange
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    Private Sub CustomEvents()
        ' The handler is added and at once removed, so no subscription is left here; fault-panel
        ' changes reach callers through the Handles clause on Pnl_OnAnyChange.
        AddHandler Me.Pnl_Faults.OnAnyChange, AddressOf Me.Pnl_Faults.Pnl_OnAnyChange
        RemoveHandler Me.Pnl_Faults.OnAnyChange, AddressOf Me.Pnl_Faults.Pnl_OnAnyChange
    End Sub

    Public Property _TemperatureScale() As GlobalVars.TemperatureEnum
        Get
            Return GlobalVars.TemperatureScale
        End Get
        Set(ByVal value As GlobalVars.TemperatureEnum)
            GlobalVars.TemperatureScale = value
            ' The shared flag is set true and then straight back to false, so it is false once the
            ' setter returns.
            CommonDll.General.ChangeTemperatureScale = True
            CommonDll.General.ChangeTemperatureScale = False
        End Set
    End Property

    Property _Parent() As Object
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
        Get
            Return Parent_pnl
        End Get
    End Property
    Property _OutputId() As String
        Set(ByVal value As String)
            OutputId = value
            Me.GB_Output.Text = OutputId

        End Set
        Get
            Return OutputId
        End Get
    End Property

    Property _OutUnit() As String
        Set(ByVal value As String)
            OutUnit = value
        End Set
        Get
            Return OutUnit
        End Get
    End Property

    Property _InUnit() As String
        Set(ByVal value As String)
            InUnit = value
        End Set
        Get
            Return InUnit
        End Get
    End Property

    ''' <summary>
    ''' Linear search by name; an unknown name falls through to Nothing, which as a UShort is 0, the
    ''' same code as "Temp1".
    ''' </summary>
    Friend Function Get_AO_Function(ByVal _type As String) As UShort
        For Each item In OutFunction
            If item.type = _type Then
                Return item.value
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Reverse lookup, e.g. 3 gives "Temp1-Temp2"; a code above 11 returns Nothing, a null string.
    ''' </summary>
    Friend Function Set_AO_Function(ByVal value As UShort) As String
        For Each item In OutFunction
            If item.value = value Then
                Return item.type
            End If
        Next
        Return Nothing
    End Function

    Public Function OutConfiguration() As Output_config_Stru
        Dim OutConfig As Output_config_Stru
        OutConfig.FltMask = Me.Pnl_Faults._FaultMask
        Return OutConfig
    End Function
    Private Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    ''' <summary>
    ''' Divides the value by 10^unit_exp, then places a point before the last decimal_exp digits.
    ''' Under RTD, 253 gives "25.3" and -5 gives "-0.5"; under VLT, 12340 gives "12.34". A family
    ''' not listed leaves both exponents 0, giving a plain integer string.
    ''' </summary>
    Public Function ToStringFormat(ByVal value As Int64) As String
        Dim exp As Int64
        Dim sign As Int64
        Dim s As String
        Dim unit_exp As UShort
        Dim decimal_exp As UShort

        Select Case Me.ChSensorFamily
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                unit_exp = 0
                decimal_exp = 1
            Case GlobalVars.FamilyEnum.POT
                unit_exp = 3
                decimal_exp = 1
            Case GlobalVars.FamilyEnum.VLT, GlobalVars.FamilyEnum.RES
                unit_exp = 1
                decimal_exp = 2
        End Select

        ' The division is done in Double and rounded to nearest when stored back in the Int64, so
        ' under POT 12345 becomes 12 and formats as "1.2".
        value = value / 10 ^ unit_exp
        sign = Math.Sign(value)
        exp = Math.Abs(value)


        s = Convert.ToString(exp)

        If decimal_exp > 0 Then
            Do While (s.Length < decimal_exp + 1) : s = "0" & s : Loop
            s = Strings.Left(s, s.Length - decimal_exp) & "." & Mid(s, s.Length - decimal_exp + 1, decimal_exp)
        End If
        If sign < 0 Then s = "-" & s

        Return s
    End Function

    ''' <summary>
    ''' Inverse of ToStringFormat: digits after the point are padded or cut to decimal_exp, the
    ''' point is dropped, and the number is multiplied by 10^unit_exp. Under RTD "25.37" gives 253
    ''' and "25" gives 250; under POT "1.2" gives 12000. The result is a boxed Int64.
    ''' </summary>
    Public Function FromStringFormat(ByVal s As String) As Object
        Dim value As Int64
        Dim str_array() As String
        Dim unit_exp As UShort
        Dim decimal_exp As UShort

        Select Case Me.ChSensorFamily
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                unit_exp = 0
                decimal_exp = 1
            Case GlobalVars.FamilyEnum.POT
                unit_exp = 3
                decimal_exp = 1
            Case GlobalVars.FamilyEnum.VLT, GlobalVars.FamilyEnum.RES
                unit_exp = 1
                decimal_exp = 2
        End Select

        Try
            ' A comma is accepted as the decimal separator; with several separators only the first
            ' two pieces are used, so "1.2.3" reads as "1.2".
            s = s.Replace(",", ".")
            str_array = s.Split(".")
            ' An empty integer part, as in ".5", becomes "0"; a lone minus sign stays, so "-.5"
            ' joins to "-5" and parses as -5 under RTD.
            If str_array(0) = "" Then str_array(0) = "0"

            If str_array.Length > 1 Then
                str_array(1) = str_array(1) & "000000000000"
                str_array(1) = Mid(str_array(1), 1, decimal_exp)
                s = str_array(0) & str_array(1)
            Else
                s = str_array(0)
                For idx As Integer = 0 To decimal_exp - 1
                    s = s & "0"
                Next
            End If

            ' Text that is not a whole number after joining, or a result too large for Int64,
            ' throws here or in the multiplication below, and the Catch sets the result to 0.
            value = Convert.ToInt64(s)
            value = value * 10 ^ unit_exp

        Catch ex As Exception
            value = 0
        End Try

        If value > 2147483647 Then value = 2147483647
        If value < -2147483648 Then value = -2147483648

        Return value
    End Function

End Class
