' Validates and formats numeric text typed into text boxes against per-parameter limit tables,
' converting between decimal strings and scaled whole numbers. AddStru loads the four limit arrays
' into StruList in the order of the Structures enum, so each enum value is also a list index; it
' must run before _GetRange or Txt_Box_Parser. Both look up the Lower/Upper pair whose Type
' matches a reference value through Extract_Ranges, and Txt_Box_Parser then clamps the entry with
' Limits_check. The decimal counts Ndec2Insert, Ndec2Display and Ndec2Remove are shared by all
' conversions. Small helpers split an Integer into its 16-bit halves.
Imports System.Reflection
Imports CommonDll

Public Module Global_module

    Friend Go As MsgBoxResult
    Friend D5254S As D5254S_Vars = New D5254S_Vars
    ''' <summary>
    ''' Declared without As, so these decimal counts are Object values; they start at 0 and are
    ''' passed as the ndec arguments of FromStringFormat and ToStringFormat.
    ''' </summary>
    Public Ndec2Insert = 0
    Public Ndec2Display = 0
    Public Ndec2Remove = 0
    ''' <summary>
    ''' Filled only by AddStru. Item N holds the array for Structures value N, so the order of the
    ''' Add calls must match the enum.
    ''' </summary>
    Friend StruList As New List(Of Object)

#Region " Property "
    Public Structure IN_RangesStru
        Public Type As InputType
        Public Upper As Long
        Public Lower As Long
        ''' <summary>
        ''' The type arrives as a String and is turned into the enum with CInt. The tables below
        ''' pass integers, which convert to text and back.
        ''' </summary>
        Public Sub New(ByVal _type As String, ByVal _lower As Long, ByVal _upper As Long)
            Me.Type = CInt(_type)
            Me.Lower = _lower
            Me.Upper = _upper
        End Sub
    End Structure
    Public Structure Out_I_RangesStru
        Public Type As Value
        Public Upper As Long
        Public Lower As Long
        Public Sub New(ByVal _type As String, ByVal _lower As Long, ByVal _upper As Long)
            Me.Type = CInt(_type)
            Me.Lower = _lower
            Me.Upper = _upper
        End Sub
    End Structure
    Public Structure HystStru
        Public Type As Value
        Public Upper As Long
        Public Lower As Long
        Public Sub New(ByVal _type As String, ByVal _lower As Long, ByVal _upper As Long)
            Me.Type = CInt(_type)
            Me.Lower = _lower
            Me.Upper = _upper
        End Sub
    End Structure
    Public Structure DelayStru
        Public Type As Value
        Public Upper As UInt16
        Public Lower As UInt16
        Public Sub New(ByVal _type As String, ByVal _lower As UInt16, ByVal _upper As UInt16)
            Me.Type = CInt(_type)
            Me.Lower = _lower
            Me.Upper = _upper
        End Sub
    End Structure

    ''' <summary>
    ''' Tutte le strutture importanti tra 0 e F,
    ''' dove F è il maxi, possibilmente in byte
    ''' </summary>
    Public Enum Structures ' UInt4
        ''' <summary>
        ''' Values 0 to 3 are the StruList indexes of In_ranges, OUT_I_ranges, Hyst_ranges and
        ''' Delay_ranges.
        ''' </summary>
        InputRanges
        Output_current_values
        HystRanges
        Delay
    End Enum

    Public Enum InputType As Integer
        Current_0_20_mA
        Voltage
    End Enum

    Public Enum Hyst As Integer
        Current
        Voltage
    End Enum

    Public Enum Delay As Integer
        AlrDelay
    End Enum

    Public Enum Value As Integer
        Downscale
        Upscale
        Underrange
        Overrange
        Flt_Value
    End Enum
#End Region

#Region " Methods "
    ''' <summary>
    ''' Returns the tuple Lower/Upper for the given Struct and Reference
    ''' </summary>
    ''' <param name="Reference">The type of parameter to check</param>
    ''' <param name="struct">The Struct in which to check</param>
    Public ReadOnly Property _GetRange(ByVal Reference As Object, ByVal struct As Structures) As PointF
        Get
            Dim result As New PointF
            ' Lower lands in X and Upper in Y; with no matching Type both stay 0. Each is then
            ' scaled like a displayed entry. For example, Upper 240000 with Ndec2Remove 0 and
            ' Ndec2Display 3 gives "240.000", which converts back to 240 in the Single.
            Extract_Ranges(result.X, result.Y, 0, Reference, StruList.Item(struct))

            result.X = ToStringFormat(result.X, Ndec2Remove, Ndec2Display)
            result.Y = ToStringFormat(result.Y, Ndec2Remove, Ndec2Display)
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Calling it again appends duplicates after the first four, which still sit at the enum
    ''' indexes.
    ''' </summary>
    Public Sub AddStru()
        StruList.Add(In_ranges)
        StruList.Add(OUT_I_ranges)
        StruList.Add(Hyst_ranges)
        StruList.Add(Delay_ranges)
    End Sub

    Public Function GetMonthName(ByVal month As Integer)
        Dim month_name() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
        ' Valid months are 1 to 12; anything else indexes outside the array and throws.
        Return month_name(month - 1)
    End Function

    Public Function Txt_Box_Parser(ByRef TextBox As TextBox, ByVal MsgSwitch As Boolean, ByVal Reference As Object, ByVal struct As Structures) As Boolean
        Dim LL As Double
        Dim UL As Double
        Dim DV As Double
        Dim parsing As Boolean
        Dim out_val As Object = Nothing
        Dim display As UInt16

        '
        ' Se la stringa è vuota esce
        '
        parsing = General.IsNumber(TextBox.Text.ToString)
        ' Non-numeric text resets the box to DV, which is still 0 here, and the function returns
        ' False.
        If Not parsing Then
            If MsgSwitch Then
                MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            End If
            TextBox.Text = CStr(DV)
            Return False
        End If
        TextBox.Text = TextBox.Text.Replace(",", ".")
        ' inserimento parametri di range specifico
        Select Case struct
            Case Structures.InputRanges, Structures.HystRanges
                ' UL receives the lower bound and LL the upper. Both are passed back in the same
                ' positions, so Limits_check still clamps between lower and upper.
                Extract_Ranges(UL, LL, DV, Reference, StruList.Item(struct))
                display = Ndec2Display
                ' Example with Ndec2Insert 0, Ndec2Display 3 and Ndec2Remove 0 on a current input:
                ' "12.5" becomes 12500 and is shown as "12.500". "300" becomes 300000, is clamped
                ' to 240000 and is shown as "240.000".
                out_val = FromStringFormat(TextBox.Text.Trim, Ndec2Insert, Ndec2Display)
                Limits_check(out_val, UL, LL, DV, MsgSwitch)
                TextBox.Text = ToStringFormat(out_val, Ndec2Remove, display)
            Case Structures.Output_current_values
                Extract_Ranges(UL, LL, DV, Reference, StruList.Item(struct))
                ' Output and delay entries are read as plain numbers and are not scaled by the
                ' decimal counts.
                out_val = CInt(TextBox.Text.Trim)
                Limits_check(out_val, UL, LL, DV, MsgSwitch)
                TextBox.Text = CInt(out_val)
            Case Structures.Delay
                Extract_Ranges(UL, LL, DV, Reference, StruList.Item(struct))
                out_val = CDbl(TextBox.Text.Trim)
                Limits_check(out_val, UL, LL, DV, MsgSwitch)
                TextBox.Text = CDbl(out_val)
        End Select

        ' True means the text was numeric. A clamped value still returns True, because the result
        ' of Limits_check is ignored.
        Return True
    End Function

    Public Function FromStringFormat(ByVal s As String, ByVal ndec_insert As Integer, ByVal ndec_display As Integer)
        Dim result As Long

        Try
            s = Replace(s, ",", ".")
            Dim n() As String = Split(s, ".")
            ' Covers entries such as ".5" whose integer part is empty.
            If n(0) = "" Then n(0) = "0"
            If n.Length > 1 Then
                ' Padding and then cutting to ndec_display digits truncates without rounding. With
                ' 3 display digits, "1.23456" gives "1234" and "-1.5" gives "-1500".
                n(1) = n(1) & "000000000000"
                n(1) = Mid(n(1), 1, ndec_display)
                s = n(0) & n(1)
            Else
                s = n(0)
                For i As Integer = 0 To ndec_display - 1
                    s = s & "0"
                Next
            End If
            ' Text that still isn't an integer, or that overflows Int64, ends in the Catch and
            ' yields 0. With more than one separator, parts after the second are ignored.
            result = Convert.ToInt64(s)
            ' Insert decimal separator
            result = CLng(result * (Math.Pow(10, ndec_insert)))
        Catch ex As Exception
            result = 0
        End Try

        ' limita il risultato tra i valori minimi e massimi ammessi per un intero de 32 bit
        If result > Int32.MaxValue Then
            result = &H7FFFFFFFL
        End If

        If result < Int32.MinValue Then
            result = -2147483648L
        End If

        Return result
    End Function

    Public Function ToStringFormat(ByVal value As Object, ByVal ndec_remove As Integer, ByVal ndec_display As Integer) As String
        Dim sign As Long
        Dim abs As Long
        Dim result As String

        ' Math.Round on a Double rounds midpoints to even, so 25 with ndec_remove 1 gives 2.
        value = Math.Round(value / (Math.Pow(10, ndec_remove)))
        ' The sign is kept apart so that zero padding applies only to the magnitude.
        sign = Math.Sign(value)
        abs = Math.Abs(value)

        result = Convert.ToString(abs)

        If ndec_display > 0 Then
            ' Pads to at least one integer digit. With ndec_display 3, the value 5 becomes "0005"
            ' and then "0.005", while -5 ends as "-0.005".
            While result.Length < ndec_display + 1
                result = "0" & result
            End While

            result = Left(result, result.Length - ndec_display) & "." & _
                Mid(result, result.Length - ndec_display + 1, ndec_display)
        End If

        If sign < 0 Then
            result = "-" & result
        End If

        Return result
    End Function

    Private Function Limits_check(ByRef value As Object, ByVal Lower_limit As Object, ByVal Upper_limit As Object, ByVal Default_value As Object, ByVal MsgSwitch As Boolean) As Boolean
        ' The comparisons are late bound on Object. An out-of-range value is replaced by the
        ' nearer limit through the ByRef parameter.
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

    Private Sub Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double, ByVal Default_value As Double, ByVal Obj As Object, ByVal Struct As Object)
        '
        ' Estrae i valori corretti che fanno parte della struttura
        '
        For Each item In Struct
            ' Struct is one of the range arrays, walked late bound. The first item whose Type
            ' equals Obj wins, and only Lower and Upper reach the caller through ByRef.
            If item.Type = Obj Then
                Upper = item.Upper
                Lower = item.Lower
                Default_value = item.Lower
                Exit For
            End If
        Next
    End Sub

#End Region

    'Bit shift operations
    Friend Function LowHigh_Part(ByVal integ As Integer) As Integer
        ' Sum of the two 16-bit halves; for example, &H00030002 gives 2 + 3 = 5.
        Return lowPart(integ) + highPart(integ)
    End Function

    Friend Function lowPart(ByVal integ As Integer) As Integer
        Dim low As Integer = integ And &HFFFF
        Return low
    End Function

    Friend Function highPart(ByVal integ As Integer) As Integer
        ' &HFFFF0000 is an Integer literal and >> is arithmetic, so a negative input gives a
        ' negative high part. The input -1 yields -1, and LowHigh_Part(-1) is 65535 + -1 = 65534.
        Dim high As Integer = (integ And &HFFFF0000) >> 16
        Return high
    End Function


    'Range max / min nelle strutture relative
    Public In_ranges() As IN_RangesStru = _
        { _
        New IN_RangesStru(0, 0, 240000), _
        New IN_RangesStru(1, -120000, 120000) _
        }

    ''' <summary>
    ''' The index matches Type: the entries for Downscale, Upscale, Underrange, Overrange and
    ''' Flt_Value all share the range 0 to 240000.
    ''' </summary>
    Public OUT_I_ranges() As Out_I_RangesStru = _
        { _
        New Out_I_RangesStru(0, 0, 240000), _
        New Out_I_RangesStru(1, 0, 240000), _
        New Out_I_RangesStru(2, 0, 240000), _
        New Out_I_RangesStru(3, 0, 240000), _
        New Out_I_RangesStru(4, 0, 240000) _
        }

    ''' <summary>
    ''' Two entries, Type 0 and Type 1; only the second allows negative values.
    ''' </summary>
    Public Hyst_ranges() As HystStru = _
        { _
        New HystStru(0, 0, 100000), _
        New HystStru(1, -60000, 60000) _
        }

    ''' <summary>
    ''' UInt16 bounds, which Extract_Ranges widens to Double.
    ''' </summary>
    Public Delay_ranges() As DelayStru = _
        { _
        New DelayStru(0, 0, 1000) _
        }

    'current insertion structure
    Friend CalibInputValue As Integer = 0

End Module
