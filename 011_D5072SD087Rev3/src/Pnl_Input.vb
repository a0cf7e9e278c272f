' Edits the settings of one input channel: sensor connection, sensor type, burnout mode, tag,
' cable resistance and multiplier. Each setting lives in a private field behind a property whose
' setter also pushes the value into its control. Control event handlers feed user edits back
' through those same setters, so code and user share one path. On load, the connection list is
' rebuilt from the SensorsConnection table for the current family. Helpers translate register
' codes and scaled integers to and from combo indices and display text. The panel writes and reads
' the per-channel sensor names in GlobalVars and reads the SkipAllEvents flag that silences the
' combo handlers.
Option Explicit On

Public Class Pnl_Input
    Private D5072SD As D5072Vars

    ''' <summary>
    ''' Held untyped so the _SensorType setter can reach the owner's BTN_CUSTOM_SENSOR through late
    ''' binding; while it is Nothing that button logic is skipped.
    ''' </summary>
    Private Parent_pnl = Nothing                    ' variables
    ''' <summary>
    ''' Also the group box caption; the _SensorType setter compares the caption with "Input 1" and
    ''' "Input 2" to pick which GlobalVars sensor name to update, so the default "Input" updates
    ''' neither.
    ''' </summary>
    Private InputId As String = "Input"
    Private ColdJunctionSource As String
    Private ColdJunctionReference As String = "0"
    Private ColdJunctionExternal As String
    Private ChTag As String = "FENDALIO"
    ''' <summary>
    ''' Holds the combo index of the chosen connection, not its register value; GetSensorConnection
    ''' maps index to value and SetSensorConnection maps back.
    ''' </summary>
    Private SensorConnection As UShort = 0
    ''' <summary>
    ''' Combo index of the sensor type, translated to a register code by getSensor and back by
    ''' setSensor.
    ''' </summary>
    Private SensorType As UShort = 0
    Private Multiplier As Single = 0
    ''' <summary>
    ''' Raw cable resistance as an unsigned integer; the text box shows it through
    ''' ToStringFormatNoSens, and the lost-focus handler converts typed text back with
    ''' FromStringFormatNoSens.
    ''' </summary>
    Private Offset As UInt32 = 0

    Private ChSensorFamily As FamilyEnum

    ''' <summary>
    ''' One row per sensor family; connections and values are parallel arrays, so the position of a
    ''' label in CB_SensorConnection is the position of its register value in values.
    ''' </summary>
    Structure SensorConnectionStruct
        Dim family As FamilyEnum
        Dim connections() As String
        Dim values() As UShort

        Public Sub New(ByVal _family As FamilyEnum, ByVal _connections() As String, ByVal _values() As UShort)
            family = _family
            connections = _connections
            values = _values
        End Sub
    End Structure

    Structure ColdJunctionStruct
        Dim _type As String
        Dim regValue As UShort

        Public Sub New(ByVal __type As String, ByVal _regValue As UShort)
            _type = __type
            regValue = _regValue
        End Sub
    End Structure

    ''' <summary>
    ''' Each family appears once, so the lookups below stop at the first matching row. The VLT row
    ''' holds Nothing, which reads as 0 for a UShort.
    ''' </summary>
    Public SensorsConnection() As SensorConnectionStruct = { _
        New SensorConnectionStruct( _
            FamilyEnum.TC, _
            {"2 wires", "External compensator"}, _
            {0, 1} _
        ), _
        New SensorConnectionStruct( _
            FamilyEnum.RTD, _
            {"2 wires", "3 wires", "4 wires"}, _
            {2, 3, 4} _
        ), _
        New SensorConnectionStruct( _
            FamilyEnum.VLT, _
            {"2 wires"}, _
            {Nothing} _
        ), _
        New SensorConnectionStruct( _
            FamilyEnum.RES, _
            {"2 wires", "3 wires", "4 wires"}, _
            {2, 3, 4} _
        ), _
        New SensorConnectionStruct( _
            FamilyEnum.POT, _
            {"3 wires"}, _
            {5} _
        ) _
    }

    Private BurnoutType As BurnoutTypeEnum

    ''' <summary>
    ''' Members equal CB_BURNOUT indices; the _BurnoutType setter writes the enum value straight
    ''' into SelectedIndex.
    ''' </summary>
    Public Enum BurnoutTypeEnum As Integer
        _ACTIVE = 0
        _INACTIVE = 1
    End Enum

    ''' <summary>
    ''' Snapshot returned by InputConfig: the two combo texts, a flag derived from the burnout
    ''' index, and the current tag, cable-resistance text and multiplier.
    ''' </summary>
    Structure Inpunt_config_Stru
        Dim SensConnection As String
        Dim InOutFunction As String
        Dim Buronut As Boolean
        Dim Tag As String
        Dim CableResistance As Double
        Dim Multiplier As Single
    End Structure

    Private Sub Pnl_Input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialization()
    End Sub

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Re-raises commits and lost-focus events of the editable controls with the original control
    ''' as sender, so the owner hears of any user edit without wiring each control; programmatic
    ''' index changes don't raise SelectionChangeCommitted and are not forwarded.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles CB_BURNOUT.SelectionChangeCommitted, CB_SensorConnection.SelectionChangeCommitted, CB_SensorType.SelectionChangeCommitted, TXT_CABLE_RESISTANCE.LostFocus, TXT_MULTIPLIER.LostFocus, TXT_Tag.LostFocus
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    ''' <summary>
    ''' Scans the Sensors table for a name match; when none matches, the function ends without
    ''' Return and yields 0.
    ''' </summary>
    Friend Function GetSensorValue(ByVal sensName As String) As UShort
        For Each item As SensorStruct In Sensors
            If item.name = sensName Then
                Return item.regValue
            End If
        Next
    End Function

    Public Sub Initialization()
        SensInit()
    End Sub

    Private Sub SensInit()
        ' Clearing first keeps repeated Initialization calls from appending the labels twice.
        CB_SensorConnection.Items.Clear()
        CB_SensConnection_Initialization()
        CB_SensorConnection.SelectedIndex = 0
        ' Going through the property stores the index and runs PnlObjects, so the cable-resistance
        ' box state matches the first connection.
        _SensorConnection = 0
    End Sub

    ''' <summary>
    ''' Index is a combo position; with the RTD row, 1 returns 3. An index past the row's length
    ''' throws, and an unmatched family returns 0.
    ''' </summary>
    Friend Function GetSensorConnection(ByVal Index) As UShort
        For Each item As SensorConnectionStruct In SensorsConnection
            If item.family = _SensorFamily Then
                Return item.values(Index)
            End If
        Next
    End Function

    ''' <summary>
    ''' Finds the position of a register value in the current family's values, e.g. RTD value 4
    ''' gives 2; a value not in the row, or no matching family, returns 0.
    ''' </summary>
    Friend Function SetSensorConnection(ByVal value) As UShort
        For Each sc As SensorConnectionStruct In SensorsConnection
            If sc.family = _SensorFamily Then
                For i As UShort = 0 To sc.values.Count - 1
                    If sc.values(i) = value Then
                        Return i
                    End If
                Next
            End If
        Next
    End Function

    Private Sub CB_SensConnection_Initialization()
        For Each item As SensorConnectionStruct In SensorsConnection
            ' =================================================================================
            If item.family = _SensorFamily Then
                For Each conn In item.connections
                    CB_SensorConnection.Items.Add(conn)
                Next
            End If
            ' =================================================================================
        Next
        ' When the model index is 4 the "4 wires" entry is dropped after filling; it is always the
        ' last label, so the remaining combo indices still line up with values.
        Select Case CommonDll.General.D5000ModelIndex       ' compiling 4 wires configuration 
            Case 4
                If CB_SensorConnection.Items.Contains("4 wires") Then
                    CB_SensorConnection.Items.Remove("4 wires")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Maps the sensor-type combo index to its register code: 0 gives 40, 1 gives 41, 2 gives 44,
    ''' anything else 0.
    ''' </summary>
    Friend Function getSensor() As UShort
        Select Case _SensorType
            Case 0
                Return 40
            Case 1
                Return 41
            Case 2
                Return 44
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Inverse of getSensor; a code other than 40, 41 or 44 leaves the selection unchanged.
    ''' Assigning through _SensorType also selects the combo entry and updates the global sensor
    ''' names.
    ''' </summary>
    Friend Sub setSensor(ByVal value As UShort)
        Select Case value
            Case 40
                _SensorType = 0
            Case 41
                _SensorType = 1
            Case 44
                _SensorType = 2
        End Select
    End Sub

    ''' <summary>
    ''' SelectedItem is used late bound, so an empty selection throws. Buronut is the burnout index
    ''' as Boolean: index 0 (_ACTIVE) gives False, any other index True. CableResistance is the
    ''' displayed text converted implicitly to Double, not the raw Offset.
    ''' </summary>
    Public Function InputConfig() As Inpunt_config_Stru
        Return New Inpunt_config_Stru() With {
        .SensConnection = CB_SensorConnection.SelectedItem.Trim,
        .InOutFunction = CB_SensorType.SelectedItem.Trim,
        .Buronut = CB_BURNOUT.SelectedIndex Xor 0,
        .Tag = _Tag,
        .CableResistance = TXT_CABLE_RESISTANCE.Text.Trim,
        .Multiplier = _Multiplier
        }
    End Function

    ''' <summary>
    ''' Only family value 3 is handled: connection index 0 enables the cable-resistance box and any
    ''' higher index disables it; other families leave its state as it was.
    ''' </summary>
    Private Sub PnlObjects()
        Select Case _SensorFamily
            Case 3
                If _SensorConnection > 0 Then
                    TXT_CABLE_RESISTANCE.Enabled = False
                Else
                    TXT_CABLE_RESISTANCE.Enabled = True
                End If
        End Select
    End Sub


#Region "Proprieties"
    Public Property _Parent()
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value)
            Parent_pnl = value
        End Set
    End Property
    Public Property _BurnoutType() As BurnoutTypeEnum
        Get
            Return BurnoutType
        End Get
        Set(ByVal value As BurnoutTypeEnum)
            BurnoutType = value
            ' Relies on enum values equalling combo indices; a programmatic index change doesn't
            ' raise SelectionChangeCommitted, so the burnout handler isn't re-entered.
            CB_BURNOUT.SelectedIndex = value
        End Set
    End Property
    Public Property _SensorFamily() As UShort
        Get
            Return CUShort(ChSensorFamily)

        End Get
        Set(ByVal value As UShort)
            ChSensorFamily = FamilyEnum.RES
        End Set
    End Property
    Public Property _SensorConnection() As UShort
        Get
            Return SensorConnection
        End Get
        Set(ByVal value As UShort)
            ' Setting SelectedIndex raises SelectedIndexChanged, whose handler calls this setter
            ' again with the same index; that second pass finds the index unchanged, so the
            ' recursion stops. An index beyond the item count throws.
            CB_SensorConnection.SelectedIndex = value
            SensorConnection = value
            PnlObjects()
        End Set
    End Property
    Public Property _Offset() As UInt32
        Get
            Return Offset
        End Get
        Set(ByVal value As UInt32)
            Offset = value
            ' The box always shows the formatted raw value, so typed text is redisplayed in
            ' normalised form after lost focus.
            TXT_CABLE_RESISTANCE.Text = ToStringFormatNoSens(value, 2, 1)
        End Set
    End Property
    Public Property _Multiplier() As Single
        Get
            Return Multiplier
        End Get
        Set(ByVal value As Single)
            TXT_MULTIPLIER.Text = value
            Multiplier = value
        End Set
    End Property
    Public Property _SensorType() As UShort
        Get
            Return SensorType
        End Get
        Set(ByVal value As UShort)
            SensorType = value

            CB_SensorType.SelectedIndex = value
            ' The global for this channel is written before the custom-button check below, so that
            ' check sees the new sensor name.
            If Me.GB_Input.Text = "Input 1" Then
                GlobalVars.Ch1Sens = CB_SensorType.SelectedItem.ToString
            End If
            If Me.GB_Input.Text = "Input 2" Then
                GlobalVars.Ch2Sens = CB_SensorType.SelectedItem.ToString
            End If
            If Not IsNothing(_Parent) Then
                ' Index 2 enables the parent's custom-sensor button; other types disable it only
                ' when neither channel's recorded name is "CUSTOM", so the button stays on while
                ' the other channel still uses a custom sensor.
                If CB_SensorType.SelectedIndex = 2 Then
                    _Parent.BTN_CUSTOM_SENSOR.Enabled = True
                Else
                    If Ch1Sens = "CUSTOM" Or Ch2Sens = "CUSTOM" Then
                    Else : _Parent.BTN_CUSTOM_SENSOR.Enabled = False
                    End If
                End If
            End If
        End Set
    End Property
    Public Property _Tag() As String
        Get
            Return ChTag
        End Get
        Set(ByVal value As String)
            ChTag = value
            TXT_Tag.Text = ChTag
        End Set
    End Property
    Public Property _InputId() As String
        Get
            Return InputId
        End Get
        Set(ByVal value As String)
            InputId = value
            ' The caption set here decides which GlobalVars entry the _SensorType setter updates,
            ' so set the id before the sensor type.
            GB_Input.Text = InputId
        End Set
    End Property
    Public Property _ColdJunctionReference() As String
        Get
            Return 0
        End Get
        Set(ByVal value As String)
            ColdJunctionReference = 0
        End Set
    End Property
    Public Property _ColdJunctionSource() As String
        Get
            Return 0
        End Get
        Set(ByVal value As String)
            ColdJunctionSource = 0
        End Set
    End Property
    Public Property _ColdJunctionExternal() As String
        Get
            Return 0
        End Get
        Set(ByVal value As String)
            ColdJunctionExternal = 0
        End Set
    End Property
#End Region

    ' =============================================================================================================
    ' ================================== Event handlers ===========================================================
    ' =============================================================================================================

    Private Sub TXT_Tag_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Tag.LostFocus
        ' Going through the property also writes the trimmed text back into the box.
        _Tag = TXT_Tag.Text.Trim
    End Sub
    Private Sub TXT_MULTIPLIER_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_MULTIPLIER.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub
    Private Sub TXT_Multiplier_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_MULTIPLIER.LostFocus
        Dim x
        ' Either decimal separator is accepted; an empty box counts as 0.
        x = Val(TXT_MULTIPLIER.Text.Replace(",", "."))
        Limits_check(x, 0, 100, True)                                                  ' limits checks
        ' Val reads only the leading number, so "1.5x" becomes 1.5; assigning through _Multiplier
        ' then rewrites the box with the parsed value.
        _Multiplier = x
    End Sub
    Private Sub TXT_CABLE_RESISTANCE_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_CABLE_RESISTANCE.KeyPress
        GlobalVars.TXT_Positive_Numbers(e)
    End Sub

    Private Sub TXT_CABLE_RESISTANCE_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CABLE_RESISTANCE.LostFocus
        Dim x
        ' Either decimal separator is accepted before the 0 to 50 check; an empty box counts as 0.
        x = Val(TXT_CABLE_RESISTANCE.Text.Replace(",", "."))
        Limits_check(x, 0, 50.0, True)                                                  ' limits checks
        ' The checked value is turned into the raw integer form and stored through _Offset, whose
        ' setter reformats the box text.
        _Offset = FromStringFormatNoSens(x, 1, 2)
    End Sub
    Private Sub TXT_Tag_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Tag.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_Tag, "Maximum numbers of characters = 16")
    End Sub
    Private Sub TXT_CABLE_RESISTANCE_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_CABLE_RESISTANCE.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_CABLE_RESISTANCE, "0 to 50.000")
    End Sub
    Private Sub TXT_Multiplier_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_MULTIPLIER.MouseEnter
        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_MULTIPLIER, "0 to 100")
    End Sub
    Private Sub CB_BURNOUT_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_BURNOUT.SelectionChangeCommitted
        If SkipAllEvents Then
            Exit Sub
        End If

        ' The integer index converts implicitly to the enum.
        _BurnoutType = CB_BURNOUT.SelectedIndex

    End Sub
    Private Sub CB_SensorConnection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_SensorConnection.SelectedIndexChanged
        ' The flag lets bulk loads set controls without handlers writing back; it matters most
        ' here because SelectedIndexChanged also fires on programmatic changes.
        If SkipAllEvents Then
            Exit Sub
        End If

        _SensorConnection = CB_SensorConnection.SelectedIndex
    End Sub
    ''' <summary>
    ''' Bound to SelectionChangeCommitted, so only choices made by the user reach it.
    ''' </summary>
    Private Sub CB_SensorType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_SensorType.SelectionChangeCommitted
        If SkipAllEvents Then
            Exit Sub
        End If

        _SensorType = CB_SensorType.SelectedIndex

    End Sub

#Region "Values and String Conversion functions"
    ''' <summary>
    ''' Turns a scaled integer into text per family: divide by 10^roundoff, truncate to whole
    ''' digits, left-pad with zeros to decimals+1 digits, insert a point before the last decimals
    ''' digits. RES (roundoff 1, decimals 2): 12345 gives 1234.5, "1234", "12.34"; TC 5 gives "05",
    ''' "0.5".
    ''' </summary>
    Function ToStringFormat(ByVal value As Double) As String
        Dim integral_part As Double
        Dim sign As Double
        Dim result As String
        Dim roundoff As UShort
        Dim decimals As UShort

        ' A family not listed leaves roundoff and decimals at 0, giving the plain truncated
        ' integer.
        Select Case ChSensorFamily
            Case FamilyEnum.TC
                roundoff = 0
                decimals = 1
            Case FamilyEnum.RTD
                roundoff = 0
                decimals = 1
            Case FamilyEnum.POT
                roundoff = 3
                decimals = 1
            Case FamilyEnum.VLT
                roundoff = 1
                decimals = 2
            Case FamilyEnum.RES
                roundoff = 1
                decimals = 2
        End Select

        value = value / (10 ^ roundoff)
        ' The sign is set aside so padding works on digits alone; -7 for TC becomes "0.7" and then
        ' "-0.7".
        sign = Math.Sign(value)                                                 ' sign
        integral_part = Math.Abs(value)
        ' Invariant culture makes the separator ".", so the split drops the fraction, truncating
        ' rather than rounding.
        result = Convert.ToString(integral_part, System.Globalization.CultureInfo.InvariantCulture).Split(".")(0)

        If decimals > 0 Then
            While result.Length < (decimals + 1)
                result = "0" + result
            End While
            result = Microsoft.VisualBasic.Left(result, result.Length - (decimals)) & "." & Microsoft.VisualBasic.Mid(result, result.Length - decimals + 1, decimals)
        End If
        If sign < 0 Then result = "-" & result                                  ' reset sign

        ToStringFormat = result
    End Function
    ''' <summary>
    ''' Inverse of ToStringFormat, returning an Object holding a Long: fraction digits are padded or
    ''' cut to decimals places, joined to the integer part, parsed, then multiplied by 10^roundoff.
    ''' RES: "12.345" gives "1234", 12340; "12" gives "1200", 12000.
    ''' </summary>
    Function FromStringFormat(ByVal s As String)
        Dim split() As String
        Dim intPart As Long
        Dim roundoff As UShort
        Dim decimals As UShort

        Select Case ChSensorFamily
            Case FamilyEnum.TC
                roundoff = 0
                decimals = 1
            Case FamilyEnum.RTD
                roundoff = 0
                decimals = 1
            Case FamilyEnum.POT
                roundoff = 3
                decimals = 1
            Case FamilyEnum.VLT
                roundoff = 1
                decimals = 2
            Case FamilyEnum.RES
                roundoff = 1
                decimals = 2
        End Select

        Try
            s = s.Replace(",", ".")
            split = s.Split(".")
            ' A leading separator as in ".5" gets integer part "0"; an empty string likewise ends
            ' as 0.
            If split(0) = "" Then
                split(0) = "0"
            End If
            If split.Length > 1 Then
                split(1) = split(1) & "000000000000" 'empty places
                ' Extra fraction digits are cut off, not rounded; any third dot-separated part is
                ' ignored.
                split(1) = Microsoft.VisualBasic.Mid(split(1), 1, decimals)
                s = split(0) & split(1)
            Else
                s = split(0)
                For i = 0 To decimals - 1
                    s = s + "0"
                Next
            End If
            intPart = Convert.ToInt64(s)
            ' 10^roundoff is a Double, so the product converts back to Long; any parse or
            ' conversion failure lands in the Catch and yields 0.
            intPart = intPart * (10 ^ roundoff)
        Catch ex As Exception : intPart = 0
        End Try
        ' Clamped to the Int32 range; TC "3000000000" parses to 30000000000 and becomes
        ' 2147483647.
        If intPart > 2147483647 Then
            intPart = 2147483647
        End If
        If intPart < -2147483648 Then
            intPart = -2147483648
        End If
        FromStringFormat = intPart
    End Function
#End Region


End Class
