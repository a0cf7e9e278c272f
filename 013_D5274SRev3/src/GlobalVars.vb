' Holds the program's shared state and helpers: sensor and unit tables, the selected sensor family
' and temperature scale, and module-wide flags and objects. SensorStruct and ExternalSensorStruct
' store limits in °C and convert them on read, following whichever scale TemperatureScale holds
' when Tmin or Tmax is called. GetSensorUnit reads SensFamily and TemperatureScale to pick a
' display unit from LBs_Unit. ToStringFormatNoSens and FromStringFormatNoSens convert between
' scaled integers and decimal text, and the temperature converters work in tenths of a degree. The
' rest are keypress filters for text boxes and helpers that split or build 32-bit values from
' 16-bit halves.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Public Module GlobalVars
#Region "Global Enums"
    ''' <summary>
    ''' Member order matters: GetSensorUnit treats every family below VLT (TC and RTD) as a
    ''' temperature family.
    ''' </summary>
    Public Enum FamilyEnum
        TC
        RTD
        VLT
        ''' <summary>
        ''' mV is only another name for VLT (value 2), so RES continues from it as 3, POT as 4 and
        ''' CUSTOM as 5.
        ''' </summary>
        mV = VLT
        RES
        POT
        CUSTOM
    End Enum
    Public Enum TemperatureEnum
        Celsius
        Fahrenheit
    End Enum

#End Region

#Region "Data Structures"
    ''' <summary>
    ''' One selectable sensor type: tMinC and tMaxC are its range in whole °C, and regValue is its
    ''' code, equal to its position in Sensors.
    ''' </summary>
    Public Structure SensorStruct
        Public family As FamilyEnum
        Public name As String
        Public regValue As UInt16
        Public tMinC As Double
        Public tMaxC As Double

        Public Sub New(ByVal _family As FamilyEnum, ByVal _name As String, ByVal _regVale As UInt16, ByVal Tmin As Double, ByVal Tmax As Double)
            family = _family
            name = _name
            regValue = _regVale
            tMinC = Tmin
            tMaxC = Tmax
        End Sub
        ''' <summary>
        ''' Returns the lower limit in the current TemperatureScale. For Fahrenheit, tMinC is scaled
        ''' to tenths for CelsiusToFahrenheit and back, so -200 becomes -2000, then -3280, then
        ''' -328.
        ''' </summary>
        Public Function Tmin() As Double
            Select Case TemperatureScale
                Case TemperatureEnum.Celsius
                    Return tMinC
                Case TemperatureEnum.Fahrenheit
                    ' Entries with these names hold temperature differences, so the 32 offset is
                    ' taken off again and only the 1.8 factor remains: 5 gives (50*1.8+320)/10-32
                    ' = 9.
                    If name = "LowHystC2" Or name = "HighhystC2" Or name = "LowHystC1" Or name = "HighhystC1" Then
                        Return CelsiusToFahrenheit(tMinC * 10) / 10 - 32
                    Else
                        Return CelsiusToFahrenheit(tMinC * 10) / 10
                    End If
                ' Reached only if TemperatureScale holds a value outside the enum; -1 then stands
                ' in for the limit.
                Case Else
                    Return -1
            End Select
        End Function
        ''' <summary>
        ''' Same conversion as Tmin, applied to tMaxC: 850 °C reads as 1562 °F.
        ''' </summary>
        Public Function Tmax() As Double
            Select Case TemperatureScale
                Case TemperatureEnum.Celsius
                    Return tMaxC
                Case TemperatureEnum.Fahrenheit
                    If name = "LowHystC2" Or name = "HighhystC2" Or name = "LowHystC1" Or name = "HighhystC1" Then
                        Return CelsiusToFahrenheit(tMaxC * 10) / 10 - 32
                    Else
                        Return CelsiusToFahrenheit(tMaxC * 10) / 10
                    End If
                Case Else
                    Return -1
            End Select
        End Function
    End Structure

    ''' <summary>
    ''' Same fields and the same scale-dependent limit conversion as SensorStruct, kept as a
    ''' separate type so ExternalSensors cannot be mixed with Sensors.
    ''' </summary>
    Public Structure ExternalSensorStruct
        Public family As FamilyEnum
        Public name As String
        Public regValue As UInt16
        Public tMinC As Double
        Public tMaxC As Double

        Public Sub New(ByVal _family As FamilyEnum, ByVal _name As String, ByVal _regVale As UInt16, ByVal Tmin As Double, ByVal Tmax As Double)
            family = _family
            name = _name
            regValue = _regVale
            tMinC = Tmin
            tMaxC = Tmax
        End Sub
        Public Function Tmin() As Double
            Select Case TemperatureScale
                Case TemperatureEnum.Celsius
                    Return tMinC
                Case TemperatureEnum.Fahrenheit
                    If name = "LowHystC2" Or name = "HighhystC2" Or name = "LowHystC1" Or name = "HighhystC1" Then
                        Return CelsiusToFahrenheit(tMinC * 10) / 10 - 32
                    Else
                        Return CelsiusToFahrenheit(tMinC * 10) / 10
                    End If
                Case Else
                    Return -1
            End Select
        End Function
        Public Function Tmax() As Double
            Select Case TemperatureScale
                Case TemperatureEnum.Celsius
                    Return tMaxC
                Case TemperatureEnum.Fahrenheit
                    If name = "LowHystC2" Or name = "HighhystC2" Or name = "LowHystC1" Or name = "HighhystC1" Then
                        Return CelsiusToFahrenheit(tMaxC * 10) / 10 - 32
                    Else
                        Return CelsiusToFahrenheit(tMaxC * 10) / 10
                    End If
                Case Else
                    Return -1
            End Select
        End Function
    End Structure

    ''' <summary>
    ''' One row of LBs_Unit: the unit strings shown for a given family and temperature scale.
    ''' </summary>
    Public Structure UnitStruct
#Region "Public Enum"
        ''' <summary>
        ''' A separate enum from the module's TemperatureEnum; values pass between the two by
        ''' number, so both must keep Celsius as 0 and Fahrenheit as 1.
        ''' </summary>
        Public Enum TemperatureEnum
            Celsius
            Fahrenheit
        End Enum
#End Region
#Region "Data"
        Public family As FamilyEnum
        Public TScale As TemperatureEnum
        Public cJunction As String
        Public dScale As String
        Public offest As String
        Public upScale As String
#End Region
#Region "Constructor"
        Public Sub New(ByVal _family As FamilyEnum, ByVal _Tscale As TemperatureEnum, ByVal _cJunction As String, ByVal _dScale As String, ByVal _offest As String, ByVal _upScale As String)
            family = _family
            TScale = _Tscale
            cJunction = _cJunction
            dScale = _dScale
            offest = _offest
            upScale = _upScale
        End Sub
#End Region
    End Structure
#End Region
#Region "Constant"
    Friend Ch1Sens As String = "Ch1Sensor"
    Friend ExtCh1Sens As String = "ExtCh1Sensor"
    Friend VLT_RES_POT_Funct() As String = {"Value1", "Value2"}
#End Region
#Region "Global Enums"
    Friend Go As MsgBoxResult
    Friend ModeType As ModeTypeEnum

    Friend Enum ModeTypeEnum
        Debug
        Test
        User
    End Enum


#End Region
#Region "Global Variables"
    ''' <summary>
    ''' The code passed as regValue runs 0 to 38 and matches each entry's array position; limits are
    ''' in °C.
    ''' </summary>
    Public Sensors() As SensorStruct = {New SensorStruct(FamilyEnum.TC, "Thermocouple A1", 0, 0, 2500), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple A2", 1, 0, 1800), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple A3", 2, 0, 1800), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple B", 3, 0, 1820), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple C", 4, 0, 2320), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple D", 5, 0, 2320), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple E", 6, -270, 1000), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple J", 7, -210, 1200), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple K", 8, -270, 1380), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple L", 9, -200, 900), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple LR", 10, -200, 800), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple N", 11, -270, 1300), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple R", 12, -50, 1770), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple S", 13, -50, 1770), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple T", 14, -270, 400), _
                                                  New SensorStruct(FamilyEnum.TC, "Thermocouple U", 15, -200, 600), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003851", 16, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003851", 17, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003851", 18, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003851", 19, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003851", 20, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003851", 21, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 1000 alpha 0.003851", 22, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 46   alpha 0.003911", 23, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003911", 24, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003911", 25, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003911", 26, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003911", 27, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003911", 28, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003911", 29, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003916", 30, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003926", 31, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Copper   53   alpha 0.004260", 32, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Copper   9035 alpha 0.004274", 33, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Copper   50   alpha 0.004280", 34, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Copper   100  alpha 0.004280", 35, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Nickel   100  alpha 0.006178", 36, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Nickel   120  alpha 0.006720", 37, -200, 850), _
                                                  New SensorStruct(FamilyEnum.RTD, "Callendar-Van Dusen", 38, -200, 850)}

    ''' <summary>
    ''' The same RTD types, in the same order, as Sensors entries 16 to 38, but with codes
    ''' renumbered 0 to 22.
    ''' </summary>
    Public ExternalSensors() As ExternalSensorStruct = {New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003851", 0, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003851", 1, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003851", 2, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003851", 3, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003851", 4, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003851", 5, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 1000 alpha 0.003851", 6, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 46   alpha 0.003911", 7, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003911", 8, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003911", 9, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003911", 10, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003911", 11, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003911", 12, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003911", 13, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003916", 14, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003926", 15, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Copper   53   alpha 0.004260", 16, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Copper   9035 alpha 0.004274", 17, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Copper   50   alpha 0.004280", 18, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Copper   100  alpha 0.004280", 19, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Nickel   100  alpha 0.006178", 20, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Nickel   120  alpha 0.006720", 21, -200, 850), _
                                                        New ExternalSensorStruct(FamilyEnum.RTD, "Callendar-Van Dusen", 22, -200, 850)}
    Friend ExtraSens As SensorStruct

    ''' <summary>
    ''' Defaults to 1 until set elsewhere.
    ''' </summary>
    Friend addrSlave As UInt16 = 1
    Friend CommErr As UInt16 = 0

    ''' <summary>
    ''' Left at its default this is TC and TemperatureScale is Celsius, the first member of each
    ''' enum.
    ''' </summary>
    Friend SensFamily As FamilyEnum
    ''' <summary>
    ''' Read at call time by every Tmin and Tmax and by GetSensorUnit, so changing it changes every
    ''' reported limit and unit at once.
    ''' </summary>
    Friend TemperatureScale As TemperatureEnum
    ''' <summary>
    ''' Each temperature family has one row per scale; for VLT, RES and POT the two rows differ only
    ''' in cJunction, so GetSensorUnit can take the first one.
    ''' </summary>
    Public LBs_Unit() As UnitStruct = {New UnitStruct(FamilyEnum.TC, TemperatureEnum.Celsius, "°C", "°C", "µV", "°C"), _
                                       New UnitStruct(FamilyEnum.TC, TemperatureEnum.Fahrenheit, "°F", "°F", "µV", "°F"), _
                                       New UnitStruct(FamilyEnum.RTD, TemperatureEnum.Celsius, "°C", "°C", "mΩ", "°C"), _
                                       New UnitStruct(FamilyEnum.RTD, TemperatureEnum.Fahrenheit, "°F", "°F", "mΩ", "°F"), _
                                       New UnitStruct(FamilyEnum.VLT, TemperatureEnum.Celsius, "°C", "mV", "µV", "mV"), _
                                       New UnitStruct(FamilyEnum.VLT, TemperatureEnum.Fahrenheit, "°F", "mV", "µV", "mV"), _
                                       New UnitStruct(FamilyEnum.RES, TemperatureEnum.Celsius, "°C", "Ω", "mΩ", "Ω"), _
                                       New UnitStruct(FamilyEnum.RES, TemperatureEnum.Fahrenheit, "°F", "Ω", "mΩ", "Ω"), _
                                       New UnitStruct(FamilyEnum.POT, TemperatureEnum.Celsius, "°C", "%", "ppm", "%"), _
                                       New UnitStruct(FamilyEnum.POT, TemperatureEnum.Fahrenheit, "°F", "%", "ppm", "%")}

    ''' <summary>
    ''' At zero these apply no decimal shift when passed to the formatting functions below.
    ''' </summary>
    Friend Ndec2Insert As UInt16 = 0
    Friend Ndec2Display As UInt16 = 0
    Friend Ndec2Remove As UInt16 = 0
    Public MainForm As Object
    Friend StruList As New List(Of Object)
    Friend Tab As TabPage
    Friend CalibInputValue As Int32 = 0
    ''' <summary>
    ''' Created once when the module is first used and shared by everything that reads it.
    ''' </summary>
    Friend D5274 As New D5274SVars
    Friend SkipAllEvents As Boolean = False
    Friend TabArrD5000 As New ArrayList
#End Region

#Region "Functions"
    ''' <summary>
    ''' Takes a month from 1 to 12, so 3 gives "Mar"; any other value indexes outside the array and
    ''' throws. With no return type declared, the result comes back as Object.
    ''' </summary>
    Friend Function GetMonthName(ByVal month As Integer)
        Dim MonthName() As String = New String() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Return MonthName(month - 1)
    End Function

    ''' <summary>
    ''' Scans LBs_Unit in order and returns dScale from the first row that fits. TC or RTD also need
    ''' a matching scale, so RTD in Fahrenheit gives "°F"; VLT gives "mV" whatever the scale.
    ''' </summary>
    Friend Function GetSensorUnit() As String
        For Each str As UnitStruct In LBs_Unit
            If str.family = SensFamily Then
                If SensFamily < FamilyEnum.VLT Then
                    If str.TScale = TemperatureScale Then
                        Return str.dScale
                    End If
                Else
                    Return str.dScale
                End If
            End If
        Next
        ' No row exists for CUSTOM, so that family, or any unlisted one, gets Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Turns a scaled integer into decimal text. It drops nRemove digits, then places a point nDec
    ''' digits from the right. Example: -12345 with nRemove 1 and nDec 2 gives "-12.34".
    ''' </summary>
    Public Function ToStringFormatNoSens(ByVal value As Int64, ByVal nDec As UInt16, ByVal nRemove As UInt16) As String
        Dim sign As Double
        Dim absolute As Double

        ' calculate sign of value
        value = CLng(value / 10 ^ nRemove)
        sign = Math.Sign(value)
        absolute = Math.Abs(value)
        ' calculate string with abs value without candidate 
        ToStringFormatNoSens = Convert.ToString(absolute).Split(".")(0)
        ' insert decimal point
        If nDec > 0 Then
            ' fill to left with zero if length < nDec
            Do While ToStringFormatNoSens.Length < (nDec + 1)
                ToStringFormatNoSens = "0" & ToStringFormatNoSens
            Loop
            ToStringFormatNoSens = Left(ToStringFormatNoSens, ToStringFormatNoSens.Length - nDec) & "." & Mid(ToStringFormatNoSens, (ToStringFormatNoSens.Length - nDec + 1), nDec)
        End If
        ' Zero has sign 0 and gets no minus, so it prints as "0.00" for nDec 2.
        If sign < 0 Then
            ToStringFormatNoSens = "-" & ToStringFormatNoSens
        End If
    End Function


    ''' <summary>
    ''' Parses decimal text into a scaled integer. The text keeps nDisplay decimal digits and is
    ''' then multiplied by 10^nInsert. Example: "12.3" with nDisplay 2 and nInsert 1 gives 1230,
    ''' then 12300. With no return type declared, the Int64 result comes back as Object.
    ''' </summary>
    Public Function FromStringFormatNoSens(ByVal s As String, ByVal nInsert As UInt16, ByVal nDisplay As UInt16)
        Dim P As Int64
        Try
            ' Accepts a comma or a point as the decimal mark. Only the first two pieces after
            ' splitting are used, so "1.2.3" reads as 1.2.
            s = s.Replace(",", ".")
            Dim c() As String = s.Split(".")
            ' Allows forms such as ".5" by giving them an integer part of 0.
            If c(0) = "" Then
                c(0) = "0"
            End If
            If c.Length > 1 Then
                ' the integer and decimal part are both present
                c(1) = c(1) & "000000000000" ' add extra zeroes
                c(1) = Mid(c(1), 1, nDisplay)
                s = c(0) & c(1)
            Else
                ' With no decimal part, nDisplay zeros give the same scaling: "7" with nDisplay 2
                ' becomes "700".
                s = c(0)
                For i As Integer = 0 To nDisplay - 1
                    s = s & "0"
                Next
            End If
            ' A minus sign survives the join: "-0.5" with nDisplay 1 becomes "-05", which parses
            ' as -5.
            P = Convert.ToInt64(s)
            ' insert not displayed decimal shift ndec2
            P = CLng((P) * 10 ^ (nInsert))
        Catch ex As Exception
            ' Text that is not a number, or a parse or scaling result too large for Int64, ends
            ' here and gives 0, not a clamped limit.
            P = 0
        End Try
        ' limit INT32
        If P > 2147483647 Then P = 2147483647
        If P < -2147483648 Then P = -2147483648
        FromStringFormatNoSens = P
    End Function

    ''' <summary>
    ''' Compares late-bound through Object, so the three values must be of types that support &lt;
    ''' and &gt;. An out-of-range value is clamped in place through ByRef: 120 with limits 0 to 100
    ''' becomes 100. It then returns False, showing a message box first if MsgSwitch is True.
    ''' </summary>
    Public Function Limits_check(ByRef value As Object, ByVal Lower_limit As Object, ByVal Upper_limit As Object, ByVal MsgSwitch As Boolean) As Boolean
        If value < Lower_limit Or value > Upper_limit Then
            If value < Lower_limit Then value = Lower_limit
            If value > Upper_limit Then value = Upper_limit
            If MsgSwitch Then
                MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
            End If
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Clamps, reports and returns exactly as the public overload does; being Private, it can only
    ''' be called from inside this module.
    ''' </summary>
    Private Function Limits_check(ByRef value As Object, ByVal Lower_limit As Object, ByVal Upper_limit As Object, ByVal Default_value As Object, ByVal MsgSwitch As Boolean) As Boolean
        If value < Lower_limit Or value > Upper_limit Then
            If value < Lower_limit Then value = Lower_limit
            If value > Upper_limit Then value = Upper_limit
            If MsgSwitch Then
                MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
            End If
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Searches any enumerable of late-bound items for the first whose Type equals Obj and copies
    ''' that item's Upper and Lower out through ByRef. If none matches, the caller's values stay
    ''' unchanged. Items lacking these members fail at run time.
    ''' </summary>
    Private Sub Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, ByVal Default_value As Double, ByVal Obj As Object, ByVal Struct As Object)
        For Each tmp In Struct
            If tmp.Type = Obj Then
                Upper = tmp.Upper
                Lower = tmp.Lower
                Default_value = tmp.Lower
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works in tenths of a degree on both sides: 2120 (212.0 °F) gives 1000 (100.0 °C).
    ''' </summary>
    Public Function FahrenheitToCelsius(ByVal Fahrenheit As Double) As Double
        Return ((((Fahrenheit) / 10) - 32) / 1.8) * 10
    End Function
    ''' <summary>
    ''' Tenths in, tenths out: 1000 (100.0 °C) gives 2120 (212.0 °F).
    ''' </summary>
    Public Function CelsiusToFahrenheit(ByVal Celsius As Double) As Double
        Return (((Celsius * 1.8) / 10) + 32) * 10
    End Function
    ''' <summary>
    ''' Converts a temperature difference, so the 32 offset is left out: 100 (10.0 °C) gives 180
    ''' (18.0 °F).
    ''' </summary>
    Public Function CelsiusToFahrenheitDelta(ByVal Celsius As Double) As Double
        Return (((Celsius * 1.8) / 10)) * 10
    End Function
    ''' <summary>
    ''' Inverse of CelsiusToFahrenheitDelta in tenths: 180 gives 100.
    ''' </summary>
    Public Function FahrenheitToCelsiusDelta(ByVal Fahrenheit As Double) As Double
        Return (((Fahrenheit) / 10) / 1.8) * 10
    End Function

    ''' <summary>
    ''' Meant to be called from a KeyPress handler. Setting e.Handled drops the key. It lets through
    ''' digits, backspace (8), minus (45), comma (44), point (46) and E or e (69, 101), so values in
    ''' exponent form such as 3.9083E-3 can be typed.
    ''' </summary>
    Friend Sub TXT_Positive_Negative_CVD(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Each key is judged alone, so a minus or several points can still land anywhere in the
        ' text.
        If Not IsNumeric(e.KeyChar) AndAlso AscW(e.KeyChar) <> 8 AndAlso AscW(e.KeyChar) <> 45 Then
            If Not (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46) And Not (Asc(e.KeyChar) = 69 Or Asc(e.KeyChar) = 101) Then
                e.Handled = True
            End If
        Else
            If Convert.ToByte(e.KeyChar) <> 8 AndAlso Convert.ToByte(e.KeyChar) <> 45 Then
                If Not IsNumeric(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filter as TXT_Positive_Negative_CVD without E and e: digits, backspace, minus, comma
    ''' and point pass.
    ''' </summary>
    Friend Sub TXT_Positive_Negative_Numbers(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) AndAlso AscW(e.KeyChar) <> 8 AndAlso AscW(e.KeyChar) <> 45 Then
            If Not (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46) Then
                e.Handled = True
            End If
        Else
            If Convert.ToByte(e.KeyChar) <> 8 AndAlso Convert.ToByte(e.KeyChar) <> 45 Then
                If Not IsNumeric(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits, backspace, comma and point. Minus and Enter fail the first test
    ''' and are dropped.
    ''' </summary>
    Friend Sub TXT_Positive_Numbers(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) AndAlso AscW(e.KeyChar) <> 8 Then
            If Not (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46) Then
                e.Handled = True
            End If
        Else
            If Asc(e.KeyChar) <> Keys.Enter AndAlso Asc(e.KeyChar) <> 8 Then
                If Not IsNumeric(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' It makes low and high part addiction
    ''' </summary>
    Friend Function LowHigh_Part(ByVal integ As Integer) As Integer
        ' Adds the two 16-bit halves as numbers: &H20003 gives 3 + 2 = 5.
        Return lowPart(integ) + highPart(integ)
    End Function

    ''' <summary>
    ''' It makes low 16 bit
    ''' </summary>
    Friend Function lowPart(ByVal integ As Integer) As Integer
        ' Keeps bits 0 to 15, so the result is always 0 to 65535.
        Dim mask As Integer = CInt(&HFFFF) '&HFFFF
        Dim result = integ And mask
        Return result
    End Function

    ''' <summary>
    ''' It makes high 16 bit
    ''' </summary>
    Friend Function highPart(ByVal integ As Integer) As Integer
        ' &HFFFF0000 is already the Integer -65536 in VB, so the mask keeps bits 16 to 31.
        Dim mask As Integer = CInt(&HFFFF0000) '&HFFFF0000
        ' >> on Integer copies the sign bit, so a set bit 31 gives a negative result: &HFFFF0000
        ' returns -1, not 65535.
        Dim result As Integer = CInt((integ And mask) >> 16)
        Return result
    End Function

    ''' <summary>
    ''' Moves the low 16 bits into the upper half and drops higher bits: 3 gives &amp;H30000
    ''' (196608), and &amp;H8000 gives -2147483648.
    ''' </summary>
    Friend Function getHighPart16(ByVal int As Integer) As Integer
        Dim I As Integer = int << 16
        Return I
    End Function
#End Region

End Module
