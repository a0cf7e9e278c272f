' Holds the program's shared settings and the helpers that turn text typed in text boxes into
' scaled integers and back. SourceType, InFreqHz and VarType are module-wide and decide both the
' allowed range and how many implied decimals a value carries. Txt_Box_Parser checks the text,
' loads limits through In_Extract_Ranges or Out_Type_Extract_Ranges (which also set VarType),
' parses with FromStringFormat, clamps with Limits_check and rewrites the box with ToStringFormat.
' ToStringFormat and FromStringFormat read VarType and SourceType instead of taking arguments, so
' those must be set before either is called. The NoSens pair does the same scaling with explicit
' digit counts.
Option Explicit On
Option Infer Off

Imports CommonDll

Module GlobalVars

    ''' <summary>
    ''' Range row for one source type; Min and Max are display text and go through FromStringFormat,
    ''' so they get the same implied-decimal scaling as typed values.
    ''' </summary>
    Public Structure OutputTypeStruct
        Public Type As SourceTypeEnum
        Public Min, Max As String

        Public Sub New(ByVal _Type As SourceTypeEnum, ByVal _Min As String, ByVal _Max As String)
            Type = _Type
            Min = _Min
            Max = _Max
        End Sub
    End Structure

    Public Structure InputStruct
        Public Type As InputFreqEnum
        Public Min, Max As String

        Public Sub New(ByVal _Type As InputFreqEnum, ByVal _Min As String, ByVal _Max As String)
            Type = _Type
            Min = _Min
            Max = _Max
        End Sub
    End Structure

    ''' <summary>
    ''' Looked up by SourceType: with CURRENT, "24000" parses to 240000 (one implied decimal); with
    ''' VOLTAGE, "5" parses to 50000 (four implied decimals).
    ''' </summary>
    Public OutputType As OutputTypeStruct() = {
    New OutputTypeStruct(SourceTypeEnum.CURRENT, "0", "24000"),
    New OutputTypeStruct(SourceTypeEnum.VOLTAGE, "0", "5")}

    ''' <summary>
    ''' Looked up by InFreqHz; every frequency has the same 0 to 50000 range, parsed with no implied
    ''' decimals.
    ''' </summary>
    Public InputValues As InputStruct() = {
    New InputStruct(InputFreqEnum.Hz50, "0", "50000"),
    New InputStruct(InputFreqEnum.Hz500, "0", "50000"),
    New InputStruct(InputFreqEnum.KHz5, "0", "50000"),
    New InputStruct(InputFreqEnum.KHz50, "0", "50000")}

    ''' <summary>
    ''' Picks the unit in GetSensorUnit, the OutputType row and the decimal scaling used when
    ''' VarType is OutputVar.
    ''' </summary>
    Friend SourceType As SourceTypeEnum

    Public Enum SourceTypeEnum As Integer
        CURRENT
        VOLTAGE
    End Enum

    Public Enum InputFreqEnum As Integer
        Hz50
        Hz500
        KHz5
        KHz50
    End Enum

    Public Enum VarTypeEnum As Integer
        InputVar
        OutputVar
        AlarmVar
        Delay
    End Enum
    ''' <summary>
    ''' Only OutputVar makes ToStringFormat and FromStringFormat add implied decimals; the range
    ''' extractors set it.
    ''' </summary>
    Friend VarType As VarTypeEnum
    Friend InFreqHz As InputFreqEnum
    Friend MainForm As Object
    Friend Tab As TabPage
    ''' <summary>
    ''' Filled by Txt_Box_Parser through the ByRef range extractors.
    ''' </summary>
    Friend Upper_limit, Lower_limit As Double
    Friend SkipAllEvents As Boolean = False

    Friend Enum ModeTypeEnum As Integer
        Debug
        Test
        User
    End Enum

    Public Enum OutputValueEnum As Integer
        Downscale
        Upscale
        Underrange
        Overrange
        Flt_Value
    End Enum

    Friend TabArrD5000 As New ArrayList()
    Friend addrSlave As UShort = 1
    Public D5060S As D5060Vars = New D5060Vars
    Friend CommErr As UShort = 0

    ''' <summary>
    ''' retrieve month name from an integer
    ''' </summary>
    ''' <param name="month"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetMonthName(ByVal month As Integer)
        ' month must be 1 to 12; any other value indexes outside the array and throws.
        Dim arr As String() = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        Return arr(month - 1)
    End Function

    ''' <summary>
    ''' Unit of measure for the current Source Type
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetSensorUnit() As String
        ' Any source other than CURRENT reports Vdc.
        Dim Unit As String = "µA"
        If SourceType = SourceTypeEnum.CURRENT Then
            Unit = "µA"
        Else
            Unit = "Vdc"
        End If
        Return Unit
    End Function

    ''' <summary>
    ''' Lets through digits, backspace (8), minus (45), comma (44) and period (46); any other key is
    ''' marked handled so the text box drops it.
    ''' </summary>
    Friend Sub TXT_Positive_Negative_Numbers(ByVal e As system.Windows.forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) AndAlso AscW(e.KeyChar) <> 8 AndAlso AscW(e.KeyChar) <> 45 Then
            If Not (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46) Then
                e.Handled = True
            End If
        Else
            If AscW(e.KeyChar) <> 8 AndAlso AscW(e.KeyChar) <> 45 AndAlso Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter without minus: digits, backspace, comma and period pass, other keys are marked
    ''' handled.
    ''' </summary>
    Friend Sub TXT_Positive_Numbers(ByVal e As system.Windows.forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) AndAlso AscW(e.KeyChar) <> 8 Then
            If Not (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 46) Then
                e.Handled = True
            End If
        Else
            If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Out-of-range values are clamped in place through ByRef to the nearer limit and give False;
    ''' in-range values give True unchanged. E.g. 250000 with limits 0 and 240000 becomes 240000.
    ''' </summary>
    Public Function Limits_check(ByRef value As Object, ByVal Lower_limit As Object, ByVal Upper_limit As Object, ByVal MsgSwitch As Boolean) As Boolean

        If value < Lower_limit Or value > Upper_limit Then
            If value < Lower_limit Then value = Lower_limit
            If value > Upper_limit Then value = Upper_limit
            If MsgSwitch Then
                MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
            End If
            Return False
        Else

            Return True
        End If

    End Function

    ''' <summary>
    '''  Textbox Parsing Function.  Check that a value stored
    '''  inside a textbox is a valid one, and introduce it into
    '''  a Formatted String using a proper VarType (OutputVar,
    '''  AlarmVar, InputVar or Delay).
    ''' </summary>
    ''' <param name="TextBox"></param>
    ''' <param name="MsgSwitch"></param>
    ''' <param name="Vtype"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Txt_Box_Parser(ByRef TextBox As TextBox, ByVal MsgSwitch As Boolean, ByVal Vtype As VarTypeEnum) As Boolean
        Dim x As Double = 0.0
        Dim value
        value = Nothing
        ' Non-numeric text resets the box to 0 and returns False before any limits are loaded.
        If Not General.IsNumber(TextBox.Text.ToString) Then
            If MsgSwitch Then
                MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            End If
            TextBox.Text = x
            Return False
        Else
            ' AlarmVar reuses the input ranges; In_Extract_Ranges sets VarType to InputVar, so
            ' alarm values parse with no implied decimals.
            If Vtype = VarTypeEnum.InputVar Then
                In_Extract_Ranges(Lower_limit, Upper_limit)
            ElseIf Vtype = VarTypeEnum.OutputVar Then
                Out_Type_Extract_Ranges(Lower_limit, Upper_limit)
            ElseIf Vtype = VarTypeEnum.AlarmVar Then
                In_Extract_Ranges(Lower_limit, Upper_limit)
            ElseIf Vtype = VarTypeEnum.Delay Then
                ' Delay leaves VarType as it was and is parsed by FromStringFormatNoSens with
                ' explicit digit counts.
                Lower_limit = 0
                Upper_limit = 1000000
            End If
            If Not Vtype = VarTypeEnum.Delay Then
                ' Commas become periods first. With CURRENT output, "12.34" keeps one decimal
                ' digit and parses to 123; extra digits are truncated, not rounded.
                value = FromStringFormat(TextBox.Text.Replace(",", ".").Trim)
            Else
                ' nDisplay 0 drops the fractional part and nInsert 3 multiplies by 1000, so "12.7"
                ' becomes 12000, which is written back as is.
                value = FromStringFormatNoSens(TextBox.Text.Replace(",", ".").Trim, 3, 0)
            End If

            ' The return value is not read: a clamped value still reaches the text box and the
            ' function returns True.
            Limits_check(value, Lower_limit, Upper_limit, MsgSwitch)
            If Not Vtype = VarTypeEnum.Delay Then
                TextBox.Text = ToStringFormat(value)
            Else
                TextBox.Text = CStr(value)
            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' VarType must be OutputVar before the FromStringFormat calls so Min and Max get the output
    ''' scaling. If no row matches, Lower and Upper keep their values.
    ''' </summary>
    Public Sub Out_Type_Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double)
        For Each D5060Output As OutputTypeStruct In OutputType
            If Not SourceType = D5060Output.Type Then Continue For

            VarType = VarTypeEnum.OutputVar
            Upper = FromStringFormat(D5060Output.Max)
            Lower = FromStringFormat(D5060Output.Min)
            Exit Sub

        Next

    End Sub

    ''' <summary>
    ''' Sets InputVar before parsing, so the row's Min and Max are taken with no implied decimals.
    ''' </summary>
    Public Sub In_Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double)
        For Each D5060Input As InputStruct In InputValues
            If Not InFreqHz = D5060Input.Type Then Continue For

            VarType = VarTypeEnum.InputVar
            Upper = FromStringFormat(D5060Input.Max)
            Lower = FromStringFormat(D5060Input.Min)
            Exit Sub

        Next

    End Sub

    ''' <summary>
    ''' Inserts a decimal point nRemove digits from the right: one for CURRENT output, four for
    ''' VOLTAGE, none for any other VarType. Zeros are padded so a digit precedes the point, e.g.
    ''' VOLTAGE 5 gives "0.0005" and 50000 gives "5.0000".
    ''' </summary>
    Public Function ToStringFormat(ByVal value As Double) As String
        Dim sign As Double
        Dim abs_val As Double
        Dim ret As String
        Dim nDec As UShort = 0
        Dim nRemove As UShort = 0

        If VarType = VarTypeEnum.OutputVar Then

            Select Case SourceType
                Case SourceTypeEnum.CURRENT
                    nDec = 0
                    nRemove = 1

                Case SourceTypeEnum.VOLTAGE
                    nDec = 0
                    nRemove = 4
            End Select
        End If

        value = value / (10 ^ nDec)
        sign = Math.Sign(value)
        abs_val = Math.Abs(value)
        ' Only the integer part of the absolute value is kept; the minus is added afterwards so
        ' the zero padding goes after the sign.
        ret = Convert.ToString(abs_val).Split(New Char() {"."c})(0)
        If nRemove > 0 Then
            Do While ret.Length < nRemove + 1
                ret = "0" & ret
            Loop

            ret = Left(ret, ret.Length - nRemove) & "." & Mid(ret, ret.Length - nRemove + 1, nRemove)
        End If

        If sign < 0 Then ret = "-" & ret
        Return ret
    End Function

    ''' <summary>
    ''' Inverse of ToStringFormat: removes the point and appends exactly nInsert fractional digits,
    ''' padding with zeros or truncating. E.g. VOLTAGE "1.5" becomes "1" and "5000", giving 15000.
    ''' </summary>
    Public Function FromStringFormat(ByVal s As String)
        Dim value As Long
        Dim p() As String
        Dim nDec As UShort = 0
        Dim nInsert As UShort = 0

        If VarType = VarTypeEnum.OutputVar Then

            Select Case SourceType
                Case SourceTypeEnum.CURRENT
                    nDec = 0
                    nInsert = 1

                Case SourceTypeEnum.VOLTAGE
                    nDec = 0
                    nInsert = 4
            End Select
        End If

        Try
            s = s.Replace(",", ".")
            p = s.Split(New Char() {"."c})
            ' A leading point such as ".5" gets a zero integer part so the joined digits still
            ' parse.
            If p(0) = "" Then p(0) = "0"
            If p.Length > 1 Then
                p(1) = p(1) & "000000000000"
                p(1) = Mid(p(1), 1, nInsert)
                s = p(0) & p(1)
            Else
                s = p(0)

                For n As Integer = 0 To nInsert - 1
                    s = s & "0"
                Next
            End If

            ' Text Convert.ToInt64 rejects, such as letters, ends in the Catch and yields 0.
            value = Convert.ToInt64(s)
            value = value * (10 ^ nDec)
        Catch ex As Exception
            value = 0

        End Try

        ' The result is clamped to the Int32 range.
        If (value > 2147483647) Then value = 2147483647
        If (value < (-2147483648)) Then value = -2147483648
        Return value
    End Function

    ''' <summary>
    ''' The quotient of value and 10 ^ nRemove is rounded back into the Long, then a point is
    ''' inserted nDec digits from the right. E.g. (12345, 3, 0) gives "12.345".
    ''' </summary>
    Public Function ToStringFormatNoSens(ByVal value As Long, ByVal nDec As UShort, ByVal nRemove As UShort) As String
        Dim sign As Double

        Dim abs_val As Double
        Dim ret As String

        value = value / (10 ^ nRemove)

        sign = Math.Sign(value)
        abs_val = Math.Abs(value)
        ret = Convert.ToString(abs_val).Split(New Char() {"."c})(0)
        If nDec > 0 Then
            Do While ret.Length < nDec + 1
                ret = "0" & ret
            Loop

            ret = Left(ret, ret.Length - nDec) & "." & Mid(ret, ret.Length - nDec + 1, nDec)
        End If

        If sign < 0 Then ret = "-" & ret


        Return ret
    End Function

    ''' <summary>
    ''' Same parsing as FromStringFormat with explicit counts: keeps nDisplay fractional digits,
    ''' then multiplies by 10 ^ nInsert. E.g. ("2.5", 3, 1) gives 25, then 25000.
    ''' </summary>
    Public Function FromStringFormatNoSens(ByVal s As String, ByVal nInsert As UShort, ByVal nDisplay As UShort)
        Dim value As Long
        Dim p() As String

        Try
            s = s.Replace(",", ".")
            p = s.Split(New Char() {"."c})
            If p(0) = "" Then p(0) = "0"
            If p.Length > 1 Then
                p(1) = p(1) & "000000000000"
                p(1) = Mid(p(1), 1, nDisplay)
                s = p(0) & p(1)
            Else
                s = p(0)

                For n As Integer = 0 To nDisplay - 1
                    s = s & "0"
                Next
            End If

            value = Convert.ToInt64(s)
            value = value * (10 ^ nInsert)
        Catch ex As Exception
            value = 0

        End Try

        ' Clamped to the Int32 range, as in FromStringFormat.
        If (value > 2147483647) Then value = 2147483647
        If (value < (-2147483648)) Then value = -2147483648
        Return value
    End Function

End Module
