' Holds the program-wide shared state and the helpers used around it. Sensors is a fixed catalogue
' of sensor types with their temperature limits, and a set of module-level fields carries shared
' settings and flags for every form. Two functions convert between scaled integers and decimal
' strings: FromStringFormatNoSens parses text into an integer scaled by 10^(nDisplay+nInsert), and
' ToStringFormatNoSens divides by 10^nRemove and then places nDec decimals. The KeyPress filters
' limit what can be typed into numeric text boxes, and Limits_check clamps a value to a range.
Imports System.Math

Public Module GlobalVars
    Public Enum FamilyEnum
        TC
        RTD
        VLT
        RES
        POT
        CUSTOM
    End Enum

    ''' <summary>
    ''' One catalogue entry: a family, a display name, a register code and the lower and upper
    ''' limits that Tmin and Tmax return.
    ''' </summary>
    Public Structure SensorStruct
        Public family As FamilyEnum
        Public name As String
        Public regValue As UInt16
        Public tMinC, tMaxC As Double
        Public Sub New(ByVal _family As FamilyEnum, ByVal _name As String, ByVal _regVale As UInt16, ByVal Tmin As Double, ByVal Tmax As Double)
            family = _family
            name = _name
            regValue = _regVale
            tMinC = Tmin
            tMaxC = Tmax
        End Sub
        Public Function Tmin() As Double
            Return tMinC
        End Function
        Public Function Tmax() As Double
            Return tMaxC
        End Function
    End Structure
    ''' <summary>
    ''' In every entry regValue equals the entry's index in this array (0 to 44), so Sensors(code)
    ''' finds the entry for a register code.
    ''' </summary>
    Public Sensors() As SensorStruct = {New SensorStruct(FamilyEnum.TC, "TC A1", 0, 0, 2500), _
                                        New SensorStruct(FamilyEnum.TC, "TC A2", 1, 0, 1800), _
                                        New SensorStruct(FamilyEnum.TC, "TC A3", 2, 0, 1800), _
                                        New SensorStruct(FamilyEnum.TC, "TC BB", 3, 0, 1820), _
                                        New SensorStruct(FamilyEnum.TC, "TC C", 4, 0, 2320), _
                                        New SensorStruct(FamilyEnum.TC, "TC D", 5, 0, 2320), _
                                        New SensorStruct(FamilyEnum.TC, "TC E", 6, -270, 1000), _
                                        New SensorStruct(FamilyEnum.TC, "TC J", 7, -210, 1200), _
                                        New SensorStruct(FamilyEnum.TC, "TC K", 8, -270, 1380), _
                                        New SensorStruct(FamilyEnum.TC, "TC LL", 9, -200, 900), _
                                        New SensorStruct(FamilyEnum.TC, "TC LR", 10, -200, 800), _
                                        New SensorStruct(FamilyEnum.TC, "TC N", 11, -270, 1300), _
                                        New SensorStruct(FamilyEnum.TC, "TC R", 12, -50, 1770), _
                                        New SensorStruct(FamilyEnum.TC, "TC S", 13, -50, 1770), _
                                        New SensorStruct(FamilyEnum.TC, "TC T", 14, -270, 400), _
                                        New SensorStruct(FamilyEnum.TC, "TC U", 15, -200, 600), _
                                        New SensorStruct(FamilyEnum.RTD, "PT50_3851", 16, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT100_3851", 17, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT200_3851", 18, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT300_3851", 19, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT400_3851", 20, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT500_3851", 21, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT1000_3851", 22, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT46_3911", 23, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT50_3911", 24, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT100_3911", 25, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT200_3911", 26, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT300_3911", 27, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT400_3911", 28, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT500_3911", 29, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT100_3916", 30, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "PT100_3926", 31, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "CU53_4260", 32, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "CU9035_4274", 33, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "CU50_4280", 34, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "CU100_4280", 35, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "NI100_6178", 36, -200, 850), _
                                        New SensorStruct(FamilyEnum.RTD, "NI120_6720", 37, -200, 850), _
                                        New SensorStruct(FamilyEnum.VLT, "VLT_STD", 38, -50, 80), _
                                        New SensorStruct(FamilyEnum.VLT, "VLT_EXT", 39, -500, 500), _
                                        New SensorStruct(FamilyEnum.RES, "RES_STD", 40, 0, 1000), _
                                        New SensorStruct(FamilyEnum.RES, "RES_EXT", 41, 0, 5000), _
                                        New SensorStruct(FamilyEnum.POT, "POT_EXT", 42, 0, 100), _
                                        New SensorStruct(FamilyEnum.RTD, "CVD", 43, 0, 100), _
                                        New SensorStruct(FamilyEnum.CUSTOM, "CUSTOM", 44, 0, 100)}

    Friend Enum ModeTypeEnum
        Debug
        Test
        User
    End Enum

    Friend D5072 As D5072Vars = New D5072Vars()
    Friend SkipAllEvents As Boolean = False
    Friend Go As MsgBoxResult
    Friend addrSlave As UInt16 = 1
    Friend ModeType As ModeTypeEnum
    Friend Ch1Sens As String = "Ch1Sensor"
    Friend Ch2Sens As String = "Ch2Sensor"
    Friend MainForm
    Friend Tab As TabPage
    Friend Ndec2Insert As UInt16 = 0
    Friend Ndec2Display As UInt16 = 0
    Friend Ndec2Remove As UInt16 = 0
    Friend CalibInputValue As Int32 = 0
    Friend TabArrD5000 As ArrayList = New ArrayList

    ''' <summary>
    ''' Expects month 1 to 12 and indexes a zero-based array with month - 1, so 0 or 13 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Friend Function GetMonthName(ByVal month As Integer)

        Dim datesN() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Return datesN(month - 1)

    End Function

    ''' <summary>
    ''' Example: value -12345, nRemove 1, nDec 2 gives -1234.5, which CLng rounds to even (-1234);
    ''' digits "1234" become "12.34" and then "-12.34".
    ''' </summary>
    Function ToStringFormatNoSens(ByVal value As Int64, ByVal nDec As UInt16, ByVal nRemove As UInt16) As String
        Dim temp As Double
        Dim Neg As Double
        Dim Result As String

        ' CLng rounds half to even, so dropping digits can round up or down by one unit in the
        ' last kept place.
        value = CLng(value / (10 ^ nRemove))

        temp = Sign(value)

        ' The sign is saved and the magnitude formatted on its own, so the zero-padding below
        ' never lands after a minus sign.
        Neg = temp
        temp = Abs(value)
        Result = Convert.ToString(temp).Split(CChar("."))(0)
        If nDec > 0 Then
            ' Left-pads with zeros until there is at least one digit before the point, e.g. value
            ' 5 with nDec 3 becomes "0005" and then "0.005".
            Do While Result.Length < nDec + 1
                Result = "0" + Result
            Loop
            Result = Microsoft.VisualBasic.Left(Result, Result.Length - nDec) + "." + Microsoft.VisualBasic.Mid(Result, Result.Length - nDec + 1, CInt(nDec))
        End If
        If Neg < 0 Then Result = "-" + Result

        Return Result
    End Function

    ''' <summary>
    ''' Returns an Int64 clamped to the Int32 range; text that cannot be parsed gives 0. Example:
    ''' "1,5" with nDisplay 2 and nInsert 1 gives digits "150", then 150 * 10 = 1500.
    ''' </summary>
    Function FromStringFormatNoSens(ByVal s As String, ByVal nInsert As UInt16, ByVal nDisplay As UInt16)
        Dim temp() As String
        Dim Lvalue As Int64

        Try

            ' Comma and period are both accepted as the decimal separator, matching the keys the
            ' KeyPress filters let through.
            s = s.Replace(",", ".")
            temp = s.Split(CChar("."))
            ' Handles input such as ".5", whose integer part is empty.
            If temp(0) = "" Then temp(0) = "0"
            If temp.Length > 1 Then
                ' The fraction is padded with twelve zeros and then cut to exactly nDisplay
                ' digits, so extra typed decimals are truncated, not rounded, and short ones are
                ' filled.
                temp(1) = temp(1) & "000000000000"
                temp(1) = Microsoft.VisualBasic.Mid(temp(1), 1, nDisplay)
                ' Joining the parts without the point scales the number by 10^nDisplay; any text
                ' after a second separator is ignored.
                s = temp(0) + temp(1)
            Else
                s = temp(0)
                For i As Integer = 0 To nDisplay - 1
                    s = s + "0"
                Next
            End If

            Lvalue = Convert.ToInt64(s)
            ' The multiplication is done in Double; a result too large for Int64 throws here and
            ' is caught, so it gives 0 rather than the clamped limit.
            Lvalue = CLng(Lvalue * (10 ^ nInsert))
        Catch ex As Exception
            Lvalue = 0
        End Try
        ' Clamps to Int32 limits so that callers can store the result in a 32-bit value.
        If Lvalue > 2147483647 Then
            Lvalue = 2147483647
        End If
        If Lvalue < -2147483648 Then
            Lvalue = -2147483648
        End If

        Return Lvalue
    End Function

    ''' <summary>
    ''' Same clamping as the public four-argument overload below.
    ''' </summary>
    Private Function Limits_check(ByRef value As Object, ByVal Lower_limit As Object, ByVal Upper_limit As Object, ByVal Default_value As Object, ByVal MsgSwitch As Boolean) As Boolean

        If value < Lower_limit Or value > Upper_limit Then

            If value < Lower_limit Then value = Lower_limit
            If value > Upper_limit Then value = Upper_limit

            If MsgSwitch = True Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")

            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' KeyPress filter: digits, backspace (8), minus (45), comma (44) and period (46) pass through.
    ''' Setting e.Handled = True stops any other key from reaching the text box.
    ''' </summary>
    Friend Sub TXT_Positive_Negative_Numbers(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' A non-digit key that is not backspace or minus is suppressed unless it is a comma or a
        ' period.
        If IsNumeric(e.KeyChar) = False AndAlso AscW(e.KeyChar) <> 8 AndAlso AscW(e.KeyChar) <> 45 Then

            If Asc(e.KeyChar) <> 44 And Asc(e.KeyChar) <> 46 Then
                e.Handled = True
            End If


        Else
            If Convert.ToByte(e.KeyChar) <> 8 AndAlso Convert.ToByte(e.KeyChar) <> 45 AndAlso IsNumeric(e.KeyChar) = False Then e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' KeyPress filter like the one above but without minus: only digits, backspace, comma and
    ''' period pass, so other keys, Enter (13) included, are suppressed.
    ''' </summary>
    Friend Sub TXT_Positive_Numbers(ByVal e As System.Windows.Forms.KeyPressEventArgs)


        If IsNumeric(e.KeyChar) = False AndAlso AscW(e.KeyChar) <> 8 Then

            If Asc(e.KeyChar) <> 44 And Asc(e.KeyChar) <> 46 Then
                e.Handled = True
            End If


        Else
            If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso IsNumeric(e.KeyChar) = False Then e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Comparisons are late-bound on Object, so any mix of numeric types works. Example: value 120
    ''' with limits 0 to 100 sets value to 100 through ByRef, can show a message box, and returns
    ''' False. In-range values are left unchanged and return True.
    ''' </summary>
    Public Function Limits_check(ByRef value As Object, ByVal Lower_limit As Object, ByVal Upper_limit As Object, ByVal MsgSwitch As Boolean) As Boolean

        If value < Lower_limit Or value > Upper_limit Then

            If value < Lower_limit Then value = Lower_limit
            If value > Upper_limit Then value = Upper_limit

            If MsgSwitch = True Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")

            Return False
        Else
            Return True
        End If

    End Function

End Module
