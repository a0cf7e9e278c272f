' Holds the shared state and helpers for a two-channel sensor setup: a table of sensors with
' register codes and Celsius limits, a table of unit labels per sensor family, and module
' variables for the chosen scale, channel families and channel sensor names.
' SensorStruct.Tmin/Tmax, GetSensorUnit and SetExtraSens read TemperatureScale,
' Ch1SensFamiliy/Ch2SensFamiliy and Ch1Sens/Ch2Sens when they are called, so those must be set
' first. The temperature conversions work in tenths of a degree. ToStringFormatNoSens and
' FromStringFormatNoSens move between scaled integers and decimal text. The remaining helpers
' split 32-bit words into 16-bit halves, clamp values to limits and filter key presses in text
' boxes.
Option Explicit On
Option Infer Off

Imports System.Math
Imports CommonDll

Public Module GlobalVars

    ''' <summary>
    ''' One sensor table row: its family, display name, register code and limits stored in Celsius;
    ''' Tmin/Tmax give the limits in the current scale.
    ''' </summary>
    Public Structure SensorStruct
        Dim family As FamilyEnum
        Dim name As String
        Dim regValue As UShort
        Dim tMinC, tMaxC As Double

        Public Sub New(_family As FamilyEnum, _name As String, _regVale As UShort, Tmin As Double, Tmax As Double)
            family = _family
            name = _name
            regValue = _regVale
            tMinC = Tmin
            tMaxC = Tmax
        End Sub

        ''' <summary>
        ''' In Fahrenheit the limit is passed to CelsiusToFahrenheit in tenths and the result is
        ''' divided back, giving 1.8*t+32; for example, 100 becomes 212. For the four hysteresis
        ''' names the 32 is taken off again, so only the span is scaled: 10 becomes 18. The final
        ''' -1.0 is reached only if TemperatureScale holds neither enum value.
        ''' </summary>
        Public Function Tmin() As Double
            Select Case TemperatureScale
                Case D5072SD_096_Rev5.TemperatureEnum.Celsius
                    Return tMinC
                Case D5072SD_096_Rev5.TemperatureEnum.Fahrenheit
                    If name = "LowHystC2" Or name = "HighhystC2" Or name = "LowHystC1" Or name = "HighhystC1" Then
                        Return CelsiusToFahrenheit(Me.tMinC * 10) / 10 - 32
                    Else
                        Return CelsiusToFahrenheit(Me.tMinC * 10) / 10
                    End If
            End Select

            Return -1.0
        End Function

        ''' <summary>
        ''' Same conversion as Tmin, applied to the upper limit; for example, 1380 becomes 2516 in
        ''' Fahrenheit.
        ''' </summary>
        Public Function Tmax() As Double
            Select Case TemperatureScale
                Case D5072SD_096_Rev5.TemperatureEnum.Celsius
                    Return tMaxC
                Case D5072SD_096_Rev5.TemperatureEnum.Fahrenheit
                    If name = "LowHystC2" Or name = "HighhystC2" Or name = "LowHystC1" Or name = "HighhystC1" Then
                        Return CelsiusToFahrenheit(Me.tMaxC * 10) / 10 - 32
                    Else
                        Return CelsiusToFahrenheit(Me.tMaxC * 10) / 10
                    End If
            End Select

            Return -1.0
        End Function

    End Structure

    ''' <summary>
    ''' Declaration order sets the values TC=0 through CUSTOM=5; GetSensorUnit's test sensFamily
    ''' &lt; 2 matches the TC and RTD positions.
    ''' </summary>
    Public Enum FamilyEnum
        TC
        RTD
        VLT
        RES
        POT
        CUSTOM
    End Enum

#Region "LBs_CodeSpecific"


    ''' <summary>
    ''' One unit label row per family and scale; GetSensorUnit returns only dScale from it.
    ''' </summary>
    Public Structure UnitStruct
        Dim family As FamilyEnum
        Dim cJunction, dScale, offest, upScale As String
        Dim TScale As UnitStruct.TemperatureEnum

        Public Sub New(_family As FamilyEnum, _Tscale As UnitStruct.TemperatureEnum, _cJunction As String, _dScale As String, _offest As String, _upScale As String)
            Me.family = _family
            TScale = _Tscale
            Me.cJunction = _cJunction
            Me.dScale = _dScale
            Me.offest = _offest
            Me.upScale = _upScale
        End Sub

        ''' <summary>
        ''' Celsius=0 and Fahrenheit=1, the same values as the module's TemperatureEnum, so
        ''' GetSensorUnit can compare TScale with TemperatureScale.
        ''' </summary>
        Public Enum TemperatureEnum
            Celsius
            Fahrenheit
        End Enum

    End Structure

    Public Structure ColdJunctionStruct
        Dim _type As String
        Dim regValue As UShort

        Public Sub New(__type As String, _regValue As UShort)
            _type = __type
            regValue = _regValue
        End Sub

    End Structure

    Friend addrSlave As UShort = 1

    Friend Ndec2Insert As UShort = 0
    Friend Ndec2Display As UShort = 0
    Friend Ndec2Remove As UShort = 0

    Friend StruList As New List(Of Object)

#End Region

    ''' <summary>
    ''' month runs from 1 to 12; 0 or 13 indexes outside the array and throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Friend Function GetMonthName(month As Integer)
        Dim Months As String() = New String(11) {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Return Months(month - 1)
    End Function

    ''' <summary>
    ''' If ch is neither 1 nor 2, family keeps its default TC. Below 2 (the temperature families),
    ''' the row whose scale matches TemperatureScale is chosen. Otherwise the first row of the
    ''' family is used, and for VLT, RES and POT both rows carry the same dScale. A family with no
    ''' row, such as CUSTOM, returns Nothing.
    ''' </summary>
    Friend Function GetSensorUnit(ch As UShort, sensFamily As UShort) As String
        Dim family As FamilyEnum
        If ch = 1 Then
            family = Ch1SensFamiliy
        End If

        If ch = 2 Then
            family = Ch2SensFamiliy
        End If

        For Each unit As UnitStruct In LBs_Unit
            If unit.family = family Then
                If sensFamily < 2 Then
                    If unit.TScale = TemperatureScale Then Return unit.dScale
                Else
                    Return unit.dScale
                End If
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Example: value 123456, nRemove 1, nDec 2 gives 12345.6, which CLng rounds to 12346, and then
    ''' "123.46". CLng rounds halves to even, so 1234.5 becomes 1234.
    ''' </summary>
    Public Function ToStringFormatNoSens(value As Int64, nDec As UShort, nRemove As UShort) As String
        '-----------------------------------------------
        'First remove dec
        '-----------------------------------------------
        value = CLng(value / (10 ^ nRemove))
        '-----------------------------------------------
        'then remove sign
        '-----------------------------------------------
        Dim sig As Double = Sign(value)
        ' The sign is kept apart so that the leading-zero padding and the dot go on the digits
        ' alone.
        Dim Num As Double = Math.Abs(value)
        '-----------------------------------------------
        'then only integer part is converted into string
        '(without dot or comma)
        '-----------------------------------------------
        Dim Strin As String = System.Convert.ToString(Num).Split(".")(0)
        ' Zeros are padded in until there is at least one digit before the dot: value 5 with nDec
        ' 2 becomes "005", then "0.05".
        If nDec > 0 Then
            While Strin.Length < nDec + 1
                Strin = "0" & Strin
            End While
            Strin = Left(Strin, Strin.Length - nDec) & "." & Mid(Strin, Strin.Length - nDec + 1, nDec)
        End If
        If sig < 0 Then
            Strin = "-" & Strin
        End If
        Return Strin
    End Function

    ''' <summary>
    ''' Parses decimal text into an integer with nDisplay fraction digits, then multiplies by
    ''' 10^nInsert. Example with nDisplay 2 and nInsert 0: "12,345" becomes "12.345", the parts "12"
    ''' and "34" give 1234, and the third digit is cut off, not rounded.
    ''' </summary>
    Public Function FromStringFormatNoSens(s As String, nInsert As UShort, nDisplay As UShort)
        Dim MultiplyFactor As Int64
        Dim strSens As String()

        Try
            s = s.Replace(",", ".") 'Substitute the comma with the dot. The Dot must be used in Parameter setting
            strSens = s.Split(".")

            ' Text such as ".5" has an empty integer part, which would not convert, so it is read
            ' as "0.5".
            If strSens(0) = "" Then
                strSens(0) = "0"
            End If

            ' Padding with twelve zeros lets Mid always take nDisplay digits: "1.5" with nDisplay
            ' 2 gives "50". Only the first two split parts are used, so any later dots and digits
            ' are dropped.
            If strSens.Length > 1 Then
                strSens(1) = strSens(1) & "000000000000"
                strSens(1) = Mid(strSens(1), 1, nDisplay)
                s = strSens(0) & strSens(1)
            Else
                s = strSens(0)
                For i As Integer = 0 To nDisplay - 1 Step 1
                    s = s & "0"
                Next
            End If

            ' Text that is not numeric, or that overflows Int64 here or in the multiply, lands in
            ' the Catch and gives 0 rather than a clamped value.
            MultiplyFactor = System.Convert.ToInt64(s)
            MultiplyFactor = MultiplyFactor * (10 ^ nInsert)
        Catch ex As Exception
            MultiplyFactor = 0
        End Try

        ' Results are clamped to the Int32 range: 3000000000 gives 2147483647.
        If MultiplyFactor > 2147483647 Then
            MultiplyFactor = 2147483647
        End If
        If MultiplyFactor < -2147483648 Then
            MultiplyFactor = -2147483648
        End If

        Return MultiplyFactor
    End Function

    ''' <summary>
    ''' Clamps value in place through ByRef and returns False when it was out of range. The
    ''' comparisons are late bound on Object. If Lower_limit is above Upper_limit, the second test
    ''' runs after the first, so the upper limit wins.
    ''' </summary>
    Private Function Limits_check(ByRef value As Object, Lower_limit As Object, Upper_limit As Object, Default_value As Object, MsgSwitch As Boolean) As Boolean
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

            Return ((False))
        End If
        Return ((True))
    End Function

    ''' <summary>
    ''' Late-bound scan: each item must expose Type, Upper and Lower. The first item whose Type
    ''' equals Obj sets both bounds; with no match, Lower and Upper are left unchanged.
    ''' </summary>
    Private Sub Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, Default_value As Double, Obj As Object, Struct As Object)
        For Each item As Object In Struct
            'Object are allowed Control type we can use GetType(Type).Name
            If item.Type = Obj Then
                Upper = item.Upper
                Lower = item.Lower
                Default_value = item.Lower
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds ExtraSens as one range covering both channel sensors. A channel whose name matches no
    ''' Sensors entry keeps {0, 0}; this is the case for the default names "Ch1Sensor" and
    ''' "Ch2Sensor".
    ''' </summary>
    Public Sub SetExtraSens()
        Dim sensCh1 As Double() = New Double(1) {}
        Dim sensCh2 As Double() = New Double(1) {}

        ' Repeated names such as "Platinum 100  alpha 0.003910" match several rows; the last one
        ' wins, and they carry equal limits.
        For Each sens As SensorStruct In Sensors
            If sens.name = Ch1Sens Then
                Select Case Ch1SensFamiliy
                    ' Temperature families take the limits converted to the current scale, and
                    ' other families take the stored limits as they are. In Fahrenheit,
                    ' Thermocouple K's -270 becomes -454, which the clamp in the next statement
                    ' raises to -273.
                    Case FamilyEnum.TC, FamilyEnum.RTD
                        sensCh1 = New Double() {sens.Tmin, sens.Tmax}
                    Case Else
                        sensCh1 = New Double() {sens.tMinC, sens.tMaxC}
                End Select
            End If
        Next

        For Each sens As SensorStruct In Sensors
            If sens.name = Ch2Sens Then
                Select Case Ch2SensFamiliy
                    Case FamilyEnum.TC, FamilyEnum.RTD
                        sensCh2 = New Double() {sens.Tmin, sens.Tmax}
                    Case Else
                        sensCh2 = New Double() {sens.tMinC, sens.tMaxC}
                End Select
            End If
        Next
        ' Uses channel 1's family. The upper bound is the larger channel maximum; the lower bound
        ' is the smaller channel minimum, never below -273.
        ExtraSens = New SensorStruct(Ch1SensFamiliy, "ExtraSens", 0, Max(-273, Min(sensCh1(0), sensCh2(0))), Max(sensCh1(1), sensCh2(1)))
    End Sub


#Region "D5000 Template"

    'Global variable
    '------------------------------------------------------
    Friend D5072 As New CommonDll.D5072Vars
    Friend SkipAllEvents As Boolean = False
    Friend TabArrD5000 As New ArrayList
    '------------------------------------------------------

#End Region

#Region "Utilities"

    '------------------------------------------------------------------------------------------------------------
    'Subroutine:         TXT_Positive_Negative_Numbers
    'Description:        Allow only numbers inside a Textbox
    '------------------------------------------------------------------------------------------------------------
    Friend Sub TXT_Positive_Negative_Numbers(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Digits, backspace (8), minus (45), comma (44) and dot (46) pass through, and any other
        ' key is suppressed by setting Handled. Each key is judged on its own; the text already in
        ' the box is not examined.
        If Not IsNumeric(e.KeyChar) AndAlso AscW(e.KeyChar) <> 8 AndAlso Not AscW(e.KeyChar) = 45 Then
            If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46 Then
                Exit Sub    '--- Consider as ok the comma 'AND the dot , so either can be used by the End-User
            End If

            e.Handled = True
        Else
            'If the keypressed is number
            'Check if decimal point was already introducet
            'Check if minues sign was introduced
            If AscW(e.KeyChar) <> 8 AndAlso AscW(e.KeyChar) <> 45 AndAlso Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If

    End Sub

    '------------------------------------------------------------------------------------------------------------
    'Subroutine:         TXT_Positive_Numbers
    'Description:        Allow only positive numbers inside a Textbox
    '------------------------------------------------------------------------------------------------------------
    Friend Sub TXT_Positive_Numbers(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Same filter as TXT_Positive_Negative_Numbers but without the minus sign, so a '-' key is
        ' suppressed.
        If Not IsNumeric(e.KeyChar) AndAlso Not AscW(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46 Then
                Exit Sub    '--- Consider as ok the comma 'AND the dot , so either can be used by the End-User
            End If
            e.Handled = True
        Else

            If Asc(e.KeyChar) <> Keys.Enter AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Adds the two 16-bit halves: &amp;H00020003 gives 2 + 3 = 5.
    ''' </summary>
    Friend Function LowHigh_Part(ByVal integ As Int32) As Int32

        'Bits:  0...7  8..15    16..23   24..31
        'LowLow-HighLow-LowHigh-HighHigh

        Return lowPart(integ) + highPart(integ)
    End Function


    '------------------------------------------------------------------------------------------------------------
    'Subroutine:         lowPart
    'Description:        Extract lowlow Part of a 32 bit word
    'Date:               23/01/2013
    '------------------------------------------------------------------------------------------------------------
    Friend Function lowPart(ByVal integ As Int32) As Int32
        Dim Result As Integer
        ' Masking keeps bits 0 to 15, so the result lies in 0 to 65535 even for a negative input:
        ' &H12345678 gives &H5678.
        Result = integ And ((2 ^ 16) - 1)

        Return Result
    End Function


    '------------------------------------------------------------------------------------------------------------
    'Subroutine:         highPart
    'Description:        Extract highlow Part of a 32 bit word
    'Date:               23/01/2013
    '------------------------------------------------------------------------------------------------------------
    Friend Function highPart(ByVal integ As Int32) As Int32
        Dim Result As Int32
        ' The shift on Int32 keeps the sign, so an input with bit 31 set gives a negative result:
        ' -1 gives -1, while &H00020003 gives 2.
        Result = (integ And &HFFFF0000) >> 16


        Return Result

    End Function


    '------------------------------------------------------------------------------------------------------------
    'Subroutine:         getHighPart16
    'Description:        convert a 16bit word into a highpart of a 32bit world
    'Date:               23/01/2013
    '------------------------------------------------------------------------------------------------------------
    Friend Function getHighPart16(int As Int32) As Int32
        Dim Result As Int32

        ' Bits above 15 of the input are shifted out: &H1234 gives &H12340000, and &H8000 gives a
        ' negative Int32.
        Result = (int << 16)

        Return Result

    End Function

    ''' <summary>
    ''' Input and output are in tenths of a degree: 2120 (212.0°F) gives 1000 (100.0°C).
    ''' </summary>
    Public Function FahrenheitToCelsius(Fahrenheit As Double) As Double
        Return (Fahrenheit / 10 - 32) / 1.8 * 10
    End Function

    ''' <summary>
    ''' Tenths in and out: 1000 gives (180 + 32) * 10 = 2120.
    ''' </summary>
    Public Function CelsiusToFahrenheit(Celsius As Double) As Double
        Return (1.8 * Celsius / 10 + 32) * 10
    End Function

    ''' <summary>
    ''' Converts a difference, with no 32 offset: 100 tenths °C gives 180 tenths °F.
    ''' </summary>
    Public Function CelsiusToFahrenheitDelta(Celsius As Double) As Double
        Return 1.8 * Celsius / 10 * 10
    End Function

    ''' <summary>
    ''' Inverse of CelsiusToFahrenheitDelta: 180 gives 100.
    ''' </summary>
    Public Function FahrenheitToCelsiusDelta(Fahrenheit As Double) As Double
        Return Fahrenheit / 10 / 1.8 * 10
    End Function

    ''' <summary>
    ''' Public overload with the same clamping, in-place update, optional message box and return
    ''' value as the private five-argument version.
    ''' </summary>
    Public Function Limits_check(ByRef value As Object, Lower_limit As Object, Upper_limit As Object, MsgSwitch As Boolean) As Boolean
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

            Return ((False))
        End If
        Return ((True))
    End Function

    Friend CalibInputValue As Int32 = 0
#End Region

#Region "Variables"

    ''' <summary>
    ''' SetExtraSens looks these names up in Sensors; they match no row until they are replaced with
    ''' real sensor names.
    ''' </summary>
    Friend Ch1Sens As String = "Ch1Sensor"
    Friend Ch2Sens As String = "Ch2Sensor"
    Friend ExtCh1Sens As String = "ExtCh1Sensor"
    Friend ExtCh2Sens As String = "ExtCh2Sensor"

    Friend Go As MsgBoxResult

    Friend MainForm As Object

#End Region

#Region "Property"

    Friend Enum ModeTypeEnum

        Debug

        Test

        User
    End Enum

    Friend ModeType As ModeTypeEnum

    Public Enum TemperatureEnum
        Celsius = 0
        Fahrenheit
    End Enum

    ''' <summary>
    ''' Defaults to Celsius (0). SensorStruct.Tmin/Tmax and GetSensorUnit read it each time they are
    ''' called.
    ''' </summary>
    Friend TemperatureScale As TemperatureEnum


#End Region

#Region "Global"

    Friend TC_RTD_Funct As String() = {"Temp1", "Temp2", "TempMean", "Temp1-Temp2", "Temp2-Temp1", "Maximum", "Minimum", "Redundancy"}

    Friend VLT_RES_POT_Funct As String() = {"Value1", "Value2"}

    Friend MixedSensor As String() = {"Temp1", "Temp2", "Value1", "Value2"}

#End Region


    ''' <summary>
    ''' Cold junction choices with their register codes 0 and 1.
    ''' </summary>
    Public SensorColdJunction As ColdJunctionStruct() = {New ColdJunctionStruct("Internal", &H0),
                               New ColdJunctionStruct("Fixed", &H1)}

    ''' <summary>
    ''' Register code, family and limits per sensor; the limits are in Celsius for TC and RTD and
    ''' are converted by Tmin/Tmax. The codes jump from &amp;H26 to &amp;H2C for the last row.
    ''' </summary>
    Public Sensors As SensorStruct() = {
        New SensorStruct(FamilyEnum.TC, "Thermocouple A1", &H0, 0, 2500),
        New SensorStruct(FamilyEnum.TC, "Thermocouple A2", &H1, 0, 1800),
        New SensorStruct(FamilyEnum.TC, "Thermocouple A3", &H2, 0, 1800),
        New SensorStruct(FamilyEnum.TC, "Thermocouple B", &H3, 0, 1820),
        New SensorStruct(FamilyEnum.TC, "Thermocouple C", &H4, 0, 2320),
        New SensorStruct(FamilyEnum.TC, "Thermocouple D", &H5, 0, 2320),
        New SensorStruct(FamilyEnum.TC, "Thermocouple E", &H6, -270, 1000),
        New SensorStruct(FamilyEnum.TC, "Thermocouple J", &H7, -210, 1200),
        New SensorStruct(FamilyEnum.TC, "Thermocouple K", &H8, -270, 1380),
        New SensorStruct(FamilyEnum.TC, "Thermocouple L", &H9, -200, 900),
        New SensorStruct(FamilyEnum.TC, "Thermocouple LR", &HA, -200, 800),
        New SensorStruct(FamilyEnum.TC, "Thermocouple N", &HB, -270, 1300),
        New SensorStruct(FamilyEnum.TC, "Thermocouple R", &HC, -50, 1770),
        New SensorStruct(FamilyEnum.TC, "Thermocouple S", &HD, -50, 1770),
        New SensorStruct(FamilyEnum.TC, "Thermocouple T", &HE, -270, 400),
        New SensorStruct(FamilyEnum.TC, "Thermocouple U", &HF, -200, 600),
        New SensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003850", &H10, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003850", &H11, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003850", &H12, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003850", &H13, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003850", &H14, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003850", &H15, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 1000 alpha 0.003850", &H16, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 46   alpha 0.003910", &H17, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003910", &H18, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003910", &H19, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003910", &H1A, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003910", &H1B, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003910", &H1C, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003910", &H1D, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003910", &H1E, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003910", &H1F, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   53   alpha 0.004270", &H20, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   9035 alpha 0.004274", &H21, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   50   alpha 0.004280", &H22, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   100  alpha 0.004280", &H23, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Nickel   100  alpha 0.006180", &H24, -200, 850),
        New SensorStruct(FamilyEnum.RTD, "Nickel   120  alpha 0.006720", &H25, -200, 850),
        New SensorStruct(FamilyEnum.VLT, "Linear", &H26, -100, 100),
        New SensorStruct(FamilyEnum.VLT, "Custom", &H2C, 0, 100)
        }

    ''' <summary>
    ''' Two rows per family, one per scale; CUSTOM has no row, so GetSensorUnit returns Nothing for
    ''' it. For VLT, RES and POT the two rows differ only in cJunction.
    ''' </summary>
    Public LBs_Unit As UnitStruct() = {
        New UnitStruct(FamilyEnum.TC, UnitStruct.TemperatureEnum.Celsius, "°C", "°C", "µV", "°C"),
        New UnitStruct(FamilyEnum.TC, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "°F", "µV", "°F"),
        New UnitStruct(FamilyEnum.RTD, UnitStruct.TemperatureEnum.Celsius, "°C", "°C", "mΩ", "°C"),
        New UnitStruct(FamilyEnum.RTD, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "°F", "mΩ", "°F"),
        New UnitStruct(FamilyEnum.VLT, UnitStruct.TemperatureEnum.Celsius, "°C", "mV", "µV", "mV"),
        New UnitStruct(FamilyEnum.VLT, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "mV", "µV", "mV"),
        New UnitStruct(FamilyEnum.RES, UnitStruct.TemperatureEnum.Celsius, "°C", "Ω", "mΩ", "Ω"),
        New UnitStruct(FamilyEnum.RES, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "Ω", "mΩ", "Ω"),
        New UnitStruct(FamilyEnum.POT, UnitStruct.TemperatureEnum.Celsius, "°C", "%", "ppm", "%"),
        New UnitStruct(FamilyEnum.POT, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "%", "ppm", "%")
        }


    ''' <summary>
    ''' Set by SetExtraSens; its limits are already in the scale that was current when it was built.
    ''' </summary>
    Friend ExtraSens As GlobalVars.SensorStruct

    Friend Tab As TabPage

    ''' <summary>
    ''' Both default to TC until assigned; SetExtraSens and GetSensorUnit read them.
    ''' </summary>
    Friend Ch1SensFamiliy, Ch2SensFamiliy As GlobalVars.FamilyEnum

End Module
