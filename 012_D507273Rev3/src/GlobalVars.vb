''' <summary>
''' Holds program-wide state and helpers: the selected mode and temperature scale, the sensors and
''' sensor families chosen for channels 1 and 2, a catalogue of sensor types with their ranges, and
''' a table of unit labels per family and scale. SensorStruct.Tmin/Tmax, GetSensorUnit and
''' SetExtraSens read TemperatureScale and the channel fields each time they run, so those fields
''' must be set first. ExtraSens changes only when SetExtraSens runs, so it must be called again
''' after a sensor or scale change. The remaining helpers convert scaled integers to and from
''' decimal strings, filter keypresses, convert tenths of degrees and split 32-bit words into 16-bit
''' halves.
''' </summary>
Public Module GlobalVars

    Public MainForm As Object
    Friend D5072 As New D5072Vars
    Friend SkipAllEvents As Boolean = False
    Friend ModeType As ModeTypeEnum
    ''' <summary>
    ''' Defaults to Celsius (0). Read at call time by SensorStruct.Tmin/Tmax and GetSensorUnit.
    ''' </summary>
    Friend TemperatureScale As TemperatureEnum


    Friend Enum ModeTypeEnum
        Debug = 0
        Test = 1
        User = 2
    End Enum

    ''' <summary>
    ''' GetSensorUnit compares this with UnitStruct.TemperatureEnum as integers, so both enums must
    ''' keep the same numbering.
    ''' </summary>
    Public Enum TemperatureEnum
        Celsius = 0
        Fahrenheit = 1
    End Enum

    Friend addrSlave As UShort = 1
    Friend TabArrD5000 As New ArrayList
    Friend Go As MsgBoxResult
    Friend Ndec2Insert As UShort = 0, Ndec2Display As UShort = 0, Ndec2Remove As UShort = 0
    Friend StruList As New List(Of Object)

#Region "LBs formats"

    ''' <summary>
    ''' SetExtraSens matches Ch1Sens and Ch2Sens against Sensors names. The default strings match no
    ''' entry, so until they are set to a catalogue name the ranges found stay zero. The two family
    ''' fields choose the unit row in GetSensorUnit and whether SetExtraSens converts the range to
    ''' the current scale.
    ''' </summary>
    Friend CalibInputValue As Integer = 0, Ch1Sens As String = "Ch1Sensor", Ch2Sens As String = "Ch2Sensor", ExtraSens As SensorStruct,
                                    ExtCh1Sens As String = "ExtCh1Sensor", ExtCh2Sens As String = "ExtCh2Sensor", Tab As TabPage, Ch1SensFamiliy As FamilyEnum, Ch2SensFamiliy As FamilyEnum

#End Region
    
    ''' <summary>
    ''' Each entry holds a family, a display name, a register value equal to its position in the
    ''' array (0 to 44), and a minimum and maximum stored in Celsius for temperature families or in
    ''' the family's own unit otherwise.
    ''' </summary>
    Public Sensors() As SensorStruct = {
        New SensorStruct(FamilyEnum.TC, "Thermocouple A1", 0, 0.0, 2500.0),
        New SensorStruct(FamilyEnum.TC, "Thermocouple A2", 1, 0.0, 1800),
        New SensorStruct(FamilyEnum.TC, "Thermocouple A3", 2, 0.0, 1800),
        New SensorStruct(FamilyEnum.TC, "Thermocouple B", 3, 0.0, 1820),
        New SensorStruct(FamilyEnum.TC, "Thermocouple C", 4, 0.0, 2320),
        New SensorStruct(FamilyEnum.TC, "Thermocouple D", 5, 0.0, 2320),
        New SensorStruct(FamilyEnum.TC, "Thermocouple E", 6, -270.0, 1000),
        New SensorStruct(FamilyEnum.TC, "Thermocouple J", 7, -210.0, 1200),
        New SensorStruct(FamilyEnum.TC, "Thermocouple K", 8, -270.0, 1380),
        New SensorStruct(FamilyEnum.TC, "Thermocouple L", 9, -200.0, 900),
        New SensorStruct(FamilyEnum.TC, "Thermocouple LR", 10, -200.0, 800),
        New SensorStruct(FamilyEnum.TC, "Thermocouple N", 11, -270.0, 1300),
        New SensorStruct(FamilyEnum.TC, "Thermocouple R", 12, -50.0, 1770),
        New SensorStruct(FamilyEnum.TC, "Thermocouple S", 13, -50.0, 1770),
        New SensorStruct(FamilyEnum.TC, "Thermocouple T", 14, -270.0, 400),
        New SensorStruct(FamilyEnum.TC, "Thermocouple U", 15, -200.0, 600),
        New SensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003851", 16, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003851", 17, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003851", 18, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003851", 19, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003851", 20, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003851", 21, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 1000 alpha 0.003851", 22, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 46   alpha 0.003911", 23, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 50   alpha 0.003911", 24, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003911", 25, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 200  alpha 0.003911", 26, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 300  alpha 0.003911", 27, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 400  alpha 0.003911", 28, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 500  alpha 0.003911", 29, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003916", 30, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Platinum 100  alpha 0.003926", 31, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   53   alpha 0.004260", 32, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   9035 alpha 0.004274", 33, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   50   alpha 0.004280", 34, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Copper   100  alpha 0.004280", 35, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Nickel   100  alpha 0.006178", 36, -200.0, 850),
        New SensorStruct(FamilyEnum.RTD, "Nickel   120  alpha 0.006720", 37, -200.0, 850),
        New SensorStruct(FamilyEnum.VLT, "Voltage  standard", 38, -100.0, 100),
        New SensorStruct(FamilyEnum.VLT, "Voltage  extended", 39, -500.0, 500),
        New SensorStruct(FamilyEnum.RES, "Resistance standard", 40, 0.0, 1000),
        New SensorStruct(FamilyEnum.RES, "Resistance extended", 41, 0.0, 4000),
        New SensorStruct(FamilyEnum.POT, "Potentiometer extended", 42, 0.0, 100),
        New SensorStruct(FamilyEnum.RTD, "Callendar-Van Dusen", 43, 0.0, 100),
        New SensorStruct(FamilyEnum.CUSTOM, "Custom", 44, 0.0, 100)
    }

    ''' <summary>
    ''' Holds one row per family and scale for TC, RTD, VLT, RES and POT. There is no CUSTOM row, so
    ''' GetSensorUnit returns Nothing for that family. For TC and RTD the dScale column follows the
    ''' scale. For the other families it is the same in both rows.
    ''' </summary>
    Public LBs_Unit() As UnitStruct = {
        New UnitStruct(FamilyEnum.TC, UnitStruct.TemperatureEnum.Celsius, "°C", "°C", "µV", "°C"),
        New UnitStruct(FamilyEnum.TC, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "°F", "µV", "°F"),
        New UnitStruct(FamilyEnum.RTD, UnitStruct.TemperatureEnum.Celsius, "°C", "°C", "mΩ", "°C"),
        New UnitStruct(FamilyEnum.RTD, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "°F", "mΩ", "°F"),
        New UnitStruct(FamilyEnum.VLT, UnitStruct.TemperatureEnum.Celsius, "°C", "mV", "µV", "mV"),
        New UnitStruct(FamilyEnum.VLT, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "mV", "µV", "mV"),
        New UnitStruct(FamilyEnum.RES, UnitStruct.TemperatureEnum.Celsius, "°C", "Ω", "mΩ", "Ω"),
        New UnitStruct(FamilyEnum.RES, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "Ω", "mΩ", "Ω"),
        New UnitStruct(FamilyEnum.POT, UnitStruct.TemperatureEnum.Celsius, "°C", "%", "ppm", "%"),
        New UnitStruct(FamilyEnum.POT, UnitStruct.TemperatureEnum.Fahrenheit, "°F", "%", "ppm", "%")}

    ''' <summary>
    ''' Maps 1 to 12 onto a three-letter abbreviation. Any other month indexes outside the array and
    ''' throws. No return type is declared, so the string is returned as Object.
    ''' </summary>
    Friend Function GetMonthName(ByVal month As Integer)
        Dim MonthName() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

        Return MonthName(month - 1)
    End Function

    ''' <summary>
    ''' The row is chosen by the channel's family, while the sensFamily argument only decides
    ''' whether the scale must also match. Example: ch=1, Ch1SensFamiliy=RTD, sensFamily=1,
    ''' Fahrenheit scale gives "°F". With sensFamily=2 it gives the first RTD row, "°C". A ch other
    ''' than 1 or 2 leaves family at its default, TC.
    ''' </summary>
    Friend Function GetSensorUnit(ch As UShort, ByVal sensFamily As UShort) As String
        Dim family As FamilyEnum

        If ch = 1 Then family = Ch1SensFamiliy
        If ch = 2 Then family = Ch2SensFamiliy

        For Each item As UnitStruct In LBs_Unit
            If item.family = family Then
                If sensFamily < 2 Then
                    If CInt(item.TScale) = CInt(TemperatureScale) Then Return item.dScale
                Else
                    Return item.dScale
                End If
            End If
        Next

        ' Reached when no row fits, for example with the CUSTOM family.
        Return Nothing


    End Function
    Friend TC_RTD_Funct() As String = {"Temp1", "Temp2", "TempMean", "Temp1-Temp2", "Temp2-Temp1", "Maximum", "Minimum", "Redundancy"}
    Friend VLT_RES_POT_Funct() As String = {"Value1", "Value2"}
    Friend MixedSensor() As String = {"Temp1", "Temp2", "Value1", "Value2"}

    ''' <summary>
    ''' In a Structure, Dim members are public, so family and regValue can be read from outside like
    ''' the Public fields.
    ''' </summary>
    Public Structure SensorStruct
        Dim family As FamilyEnum
        Public name As String
        Dim regValue As UShort
        Public tMinC As Double
        Public tMaxC As Double

        Public Sub New(_family As FamilyEnum, _name As String, _regVale As UShort, Tmin As Double, Tmax As Double)
            family = _family
            name = _name
            regValue = _regVale
            tMinC = Tmin
            tMaxC = Tmax
        End Sub

        ''' <summary>
        ''' Returns tMinC converted to the current scale. CelsiusToFahrenheit works in tenths, hence
        ''' the *10 and /10: -200 becomes -2000, then -3280, then -328. For the four hysteresis
        ''' names, subtracting 32 turns this into a pure 1.8 factor for a temperature difference, so
        ''' 10 becomes 18. A scale outside the enum returns -1.
        ''' </summary>
        Public Function Tmin() As Double
            Select Case TemperatureScale
                Case TemperatureEnum.Celsius
                    Return tMinC
                Case TemperatureEnum.Fahrenheit
                    If name = "LowHystC2" Or name = "HighhystC2" Or
                   name = "LowHystC1" Or name = "HighhystC1" Then
                        Return CelsiusToFahrenheit(tMinC * 10) / 10 - 32
                    Else
                        Return CelsiusToFahrenheit(tMinC * 10) / 10
                    End If

                Case Else
                    Return -1
            End Select
        End Function

        ''' <summary>
        ''' Mirrors Tmin for the upper bound. For example, 850 °C gives 1562 °F, and a hysteresis
        ''' value of 5 gives 9.
        ''' </summary>
        Public Function Tmax() As Double
            Select Case TemperatureScale
                Case TemperatureEnum.Celsius
                    Return tMaxC
                Case TemperatureEnum.Fahrenheit
                    If name = "LowHystC2" Or name = "HighhystC2" Or
                   name = "LowHystC1" Or name = "HighhystC1" Then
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
    ''' Each array starts as {0, 0}, so a channel whose name is not in Sensors adds a zero range. TC
    ''' and RTD ranges go through Tmin/Tmax and so follow the current scale. Other families use the
    ''' stored values directly.
    ''' </summary>
    Public Sub SetExtraSens()
        Dim Tmax1(1) As Double, Tmax2(1) As Double

        For Each sens As SensorStruct In Sensors
            If sens.name = Ch1Sens Then
                Select Case Ch1SensFamiliy
                    Case FamilyEnum.TC, FamilyEnum.RTD
                        Tmax1 = {sens.Tmin(), sens.Tmax()}
                    Case Else
                        Tmax1 = {sens.tMinC, sens.tMaxC}
                End Select
            End If
        Next

        For Each sens As SensorStruct In Sensors
            If sens.name = Ch2Sens Then
                Select Case Ch2SensFamiliy
                    Case FamilyEnum.TC, FamilyEnum.RTD
                        Tmax2 = {sens.Tmin(), sens.Tmax()}
                    Case Else
                        Tmax2 = {sens.tMinC, sens.tMaxC}
                End Select
            End If
        Next

        ' Takes the larger upper bound of the two channels as the maximum, and its negative,
        ' floored at -273, as the minimum, in whatever unit the ranges were in. Example in
        ' Celsius: K (1380) and Pt100 (850) give -273 to 1380. The family always comes from
        ' channel 1.
        ExtraSens = New SensorStruct(Ch1SensFamiliy, "ExtraSens", 0, Math.Max(-273, -Math.Max(Tmax1(1), Tmax2(1))), Math.Max(Tmax1(1), Tmax2(1)))
    End Sub

    ''' <summary>
    ''' Columns are the cold-junction label, the displayed-value label, the offset label and the
    ''' upscale label for one family and scale.
    ''' </summary>
    Public Structure UnitStruct
        Dim family As FamilyEnum
        Dim cJunction As String
        Dim dScale As String
        Dim offest As String
        Dim upScale As String
        Dim TScale As TemperatureEnum
        Public Sub New(_family As FamilyEnum, _Tscale As UnitStruct.TemperatureEnum, _cJunction As String, _dScale As String, _offest As String, _upScale As String)
            family = _family
            TScale = _Tscale
            cJunction = _cJunction
            dScale = _dScale
            offest = _offest
            upScale = _upScale
        End Sub

        Public Enum TemperatureEnum
            Celsius = 0
            Fahrenheit = 1
        End Enum
    End Structure

    Public Enum FamilyEnum
        TC = 0
        RTD = 1
        VLT = 2
        RES = 3
        POT = 4
        CUSTOM = 5
    End Enum

    ''' <summary>
    ''' Divides by 10^nRemove. The Double result is converted back to Long with banker's rounding.
    ''' The function then left-pads the digits to at least nDec+1 and inserts a point nDec places
    ''' from the right. Example: -12345, nRemove=1, nDec=2 gives -1234.5, rounded to -1234, which is
    ''' shown as "-12.34". Value 5 with nDec=2 gives "0.05".
    ''' </summary>
    Public Function ToStringFormatNoSens(value As Long, nDec As UShort, nRemove As UShort) As String
        Dim buf As String, _sign As Double, _abs As Double
        value = value / (10 ^ nRemove)

        _sign = Math.Sign(value)

        _abs = Math.Abs(value)

        buf = Convert.ToString(_abs).Split(".")(0)

        If nDec > 0 Then

            Do While buf.Length < (nDec + 1)
                buf = "0" & buf
            Loop

            buf = Left(buf, buf.Length - nDec) & "." & Mid(buf, buf.Length - nDec + 1, nDec)
        End If

        If _sign < 0 Then buf = "-" & buf

        Return buf
    End Function

    ''' <summary>
    ''' Parses a decimal string into a scaled integer with nDisplay fraction digits, then multiplies
    ''' by 10^nInsert. Example: "1,5", nDisplay=2, nInsert=1 gives "150", which becomes 1500. "-.5"
    ''' gives "-50". Extra fraction digits are cut off, not rounded.
    ''' </summary>
    Public Function FromStringFormatNoSens(s As String, nInsert As UShort, nDisplay As UShort) As Object
        Dim value As Long
        Try
            s = s.Replace(",", ".")

            Dim _s() As String = s.Split(".")

            If _s(0) = "" Then _s(0) = "0"

            If _s.Length > 1 Then
                ' Padding with zeros before Mid ensures a short fraction still yields nDisplay
                ' digits, up to twelve.
                _s(1) = _s(1) & "000000000000"

                _s(1) = Mid(_s(1), 1, nDisplay)

                s = _s(0) & _s(1)
            Else
                s = _s(0)
                For num As Integer = 0 To nDisplay - 1
                    s = s & "0"
                Next
            End If

            value = Convert.ToInt64(s)
            value = value * (10 ^ (nInsert))
        Catch ex As Exception
            value = 0
        End Try
        ' Clamps the result to the Int32 range. &H7FFFFFFF and &H80000000 are Integer literals
        ' equal to 2147483647 and -2147483648.
        If value > &H7FFFFFFF Then
            value = &H7FFFFFFF
        End If

        If value < &H80000000 Then
            value = &H80000000
        End If

        Return value
    End Function

    ''' <summary>
    ''' Late-bound comparisons on Object. An out-of-range value is pulled to the nearer limit
    ''' through ByRef, and the function returns False. Values equal to a limit pass.
    ''' </summary>
    Private Function Limits_check(ByRef value As Object,
                                  Lower_limit As Object,
                                  Upper_limit As Object,
                                  Default_value As Object,
                                  MsgSwitch As Boolean) As Boolean
        If value < Lower_limit Or value > Upper_limit Then

            If value < Lower_limit Then value = Lower_limit
            If value > Upper_limit Then value = Upper_limit

            If MsgSwitch Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Scans Struct late-bound and takes Upper and Lower from the first item whose Type equals Obj.
    ''' If nothing matches, the caller's Lower and Upper are left unchanged.
    ''' </summary>
    Private Sub Extract_Ranges(ByRef Lower As Double,
                                     ByRef Upper As Double,
                                     Default_value As Double,
                                     Obj As Object,
                                     Struct As Object)
        For Each InfoCtrl In Struct

            If InfoCtrl.Type = Obj Then
                Upper = InfoCtrl.Upper
                Lower = InfoCtrl.Lower
                Default_value = InfoCtrl.Lower
                Exit For
            End If
        Next
    End Sub

#Region "CONVERSION"
    ''' <summary>
    ''' KeyPress filter: setting Handled discards the key. It lets through digits, backspace (8),
    ''' minus (45), comma, point, and E or e so exponent notation can be typed.
    ''' </summary>
    Friend Sub TXT_Positive_Negative_CVD(ByVal e As KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) Then 'permette l'inserimento solo di caratteri numerici0..9
            If (AscW(e.KeyChar) <> 8) And (AscW(e.KeyChar) <> 45) Then
                ' carattere 8=backspace 0x2d => - 45
                If (Not ((Asc(e.KeyChar) = &H2C) Or (Asc(e.KeyChar) = &H2E))) And 'permette solo un punto o una virgola, (A volte anche e E)
                    (Not ((Asc(e.KeyChar) = 69) Or (Asc(e.KeyChar) = 101))) Then
                    ' I doppi segni di () indicano un grouping  
                    e.Handled = True
                End If
            End If
        Else
            If ((Convert.ToByte(e.KeyChar) <> 8) And (Convert.ToByte(e.KeyChar) <> 45) And Not (IsNumeric(e.KeyChar))) Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as TXT_Positive_Negative_CVD, but without E or e.
    ''' </summary>
    Friend Sub TXT_Positive_Negative_Numbers(ByVal e As KeyPressEventArgs)

        If Not IsNumeric(e.KeyChar) Then 'permette l'inserimento solo di caratteri numerici0..9
            If (AscW(e.KeyChar) <> 8) And (AscW(e.KeyChar) <> 45) Then
                ' carattere 8=backspace , !!!!! 0x2d = 45 non ho messo i ( ) che indicano un raggruppamento
                If (Not ((Asc(e.KeyChar) = &H2C) Or (Asc(e.KeyChar) = &H2E))) Then

                    ' non ho messo i ( ) che indicano un raggruppamento
                    ' permette solo un punto o una virgola, , ed il simbolo meno ed il backspace
                    e.Handled = True

                End If
            End If
        Else
            If ((Convert.ToByte(e.KeyChar) <> 8) And (Convert.ToByte(e.KeyChar) <> 45) And Not (IsNumeric(e.KeyChar))) Then e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Allows digits, backspace, comma and point only. Minus is rejected here.
    ''' </summary>
    Friend Sub TXT_Positive_Numbers(ByVal e As KeyPressEventArgs)

        If Not IsNumeric(e.KeyChar) Then 'permette l'inserimento solo di caratteri numerici0..9
            If (AscW(e.KeyChar) <> 8) Then ' carattere 8=backspace

                If (Not ((Asc(e.KeyChar) = &H2C) Or (Asc(e.KeyChar) = &H2E))) Then
                    ' non ho messo i ( ) che indicano un raggruppamento
                    ' permette solo un punto o una virgola, , ed il simbolo meno ed il backspace
                    e.Handled = True


                End If
            End If
        Else

            If (Asc(e.KeyChar) <> &HD) And (Asc(e.KeyChar) <> &H8) And Not (IsNumeric(e.KeyChar)) Then e.Handled = True ' consente l'inserimento solo di numero( cioè 0..9 e swichc),&ID 13,&H8=8 entrambi caratteri speciali
        End If

    End Sub

#Region "TEMPERATURE"
    ''' <summary>
    ''' These conversions take and return tenths of a degree. Example: 770 (77.0 °F) becomes 250
    ''' (25.0 °C), and CelsiusToFahrenheit maps 250 back to 770.
    ''' </summary>
    Function FahrenheitToCelsius(Fahrenheit As Double) As Double
        FahrenheitToCelsius = (Fahrenheit / 10 - 32) / 1.8 * 10
    End Function
    Function CelsiusToFahrenheit(Celsius As Double) As Double
        CelsiusToFahrenheit = (1.8 * Celsius / 10 + 32) * 10
    End Function
    ''' <summary>
    ''' The delta versions drop the 32 offset, so they convert temperature differences: 100 (10.0
    ''' °C) becomes 180.
    ''' </summary>
    Function CelsiusToFahrenheitDelta(Celsius As Double) As Double
        CelsiusToFahrenheitDelta = (1.8 * Celsius / 10) * 10
    End Function
    Function FahrenheitToCelsiusDelta(Fahrenheit As Double) As Double
        FahrenheitToCelsiusDelta = (Fahrenheit / 10) / 1.8 * 10
    End Function
#End Region

    ''' <summary>
    ''' Adds the low and high 16-bit halves of a 32-bit value.
    ''' </summary>
    Friend Function LowHigh_Part(integ As Integer) As Integer
        Return (lowPart(integ) + highPart(integ))
    End Function

    Friend Function lowPart(integ As Integer) As Integer
        Dim buf As Integer
        buf = (integ And &HFFFF)
        Return buf
    End Function

    Friend Function highPart(integ As Integer) As Integer
        Dim buf As Integer
        ' &HFFFF0000 is a negative Integer, and >> on Integer is arithmetic, so the result is
        ' sign-extended. For example, &H80010000 gives -32767 rather than 32769.
        buf = (integ And &HFFFF0000) >> &H10
        Return buf
    End Function

    ''' <summary>
    ''' Moves the low 16 bits into the upper half, so 1 becomes 65536. Bits above bit 15 are shifted
    ''' out.
    ''' </summary>
    Friend Function getHighPart16(int As Integer) As Integer
        Dim buf As Integer
        buf = (int << 16)
        Return buf
    End Function

    ''' <summary>
    ''' Public overload without a default-value argument. Example: value 120 with limits 0 to 100
    ''' becomes 100, a message is shown if MsgSwitch is set, and the function returns False.
    ''' </summary>
    Public Function Limits_check(ByRef value As Object, _
                             Lower_limit As Object, _
                             Upper_limit As Object, _
                             MsgSwitch As Boolean) As Boolean
        If value < Lower_limit Or value > Upper_limit Then

            If value < Lower_limit Then value = Lower_limit
            If value > Upper_limit Then value = Upper_limit

            If MsgSwitch Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
            Return False
        Else
            Return True
        End If
    End Function

#End Region

End Module
