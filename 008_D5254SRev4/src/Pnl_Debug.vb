Imports CommonDll

Public Class Pnl_Debug

    Private Parent_pnl As Object = Nothing

    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
            ' This repaints the panel whenever a new parent is assigned.
            Me.Refresh()
        End Set
    End Property

    Private Led_Switch As Byte  'Enable/disable of debug leds led
    Private Led_Green As Byte 'Power supply output voltage O.K. from +/-13V to +17V (green led) 0 - 2 ; PWR normalCallVoltage LedGreen=0 ,PWR_Anomaly_LedGreen=2
    Private Led_Alr_A As Byte 'Ecci allarme serie 1 (red led) value between 0-8; LedRed_A=0 if ShDO1=0.Mentre LedRed_A=8 se ShDO1<>0
    Private Led_Alr_B As Byte 'Ecci allarme serie 2 (red led) value between 0-16; LedRed_B=0 if ShDO1=0.Mentre LedRed_B=16 se ShDO1<>0
    Private Alr_A_Contact As Byte 'for Led Green flashing   ,  Led_Alarm_A 
    Private Alr_B_Contact As Byte 'for Led Green flashing  , Led_Alarm_B
    Private Led_FLT_BRN As Byte 'Anomalia sonda \ Input under range o over range  (red led)
    Private In_Switch As Byte 'input forced value flag
    Private Out_Switch As Byte 'output forced value flag
    Private Alr_A_Switch As Byte 'ALR 1 forced status flag
    Private Alr_B_Switch As Byte 'ALR 2 forced status flag
    Private Alr_A_Virtual_Value As Byte 'ALR 1 virtual status value
    Private Alr_B_Virtual_Value As Byte 'ALR 2 virtual status value
    Private Alr_A_FRC_Sts As Byte 'alr 1 status
    Private Alr_B_FRC_Sts As Byte 'alr 2 status
    Private In_Frc_Value As String 'forced value for input
    Private In_Value As String 'unconverted  input value
    Private Converted_In_Value As String 'converted  input value
    Public Enum Alr_Status
        Inactive = 0
        Active = 1
    End Enum
    Private Out_Frc_Value As Int32 'forced value for output
    Private Out_Virtual_Value As Int32 'output value on terminal
    Private Alr_Sts As Alr_Status 'alr status
    Private CommErrors As Int32
    Private ModBusErrors As Int32
    Public Property _CommErrors() As Int32
        Get
            Return CommErrors
        End Get
        Set(ByVal Value As Int32)
            CommErrors = Value
            ' The Int32 is converted implicitly to its decimal text.
            TXT_COMMUNICATION_ERRORS.Text = (Value)

        End Set
    End Property
    Public Property _ModBusErrors() As Int32
        Get
            Return ModBusErrors
        End Get
        Set(ByVal Value As Int32)
            ModBusErrors = Value
            TXT_MODBUS_ERRORS.Text = (Value)

        End Set
    End Property
    Public Property _Led_Switch() As Byte
        Get
            Return Led_Switch
        End Get
        Set(ByVal value As Byte)
            Led_Switch = value
            ' Any nonzero value enables the LED and contact checkboxes. Zero disables them, but
            ' their stored bits are not cleared here.
            CBOX_GREEN.Enabled = CBool(value)
            CBOX_ALARM_A.Enabled = CBool(value)
            CBOX_ALARM_B.Enabled = CBool(value)
            CBOX_FLT_BRN.Enabled = CBool(value)
            CBOX_ALRA_CONTACT.Enabled = CBool(value)
            CBOX_ALRB_CONTACT.Enabled = CBool(value)
        End Set
    End Property
    Public Property _Led_Green As Byte
        Get
            Return Led_Green
        End Get
        Set(ByVal value As Byte)
            Led_Green = value
            ' Only a zero clears the checkbox, since CheckState 0 is Unchecked. A nonzero bit
            ' value leaves the box as the user clicked it.
            If value = 0 Then CBOX_GREEN.CheckState = CType(value, Windows.Forms.CheckState)
        End Set
    End Property
    Public Property _Led_Alr_A As Byte
        Get
            Return Led_Alr_A
        End Get
        Set(ByVal value As Byte)
            Led_Alr_A = value
            If value = 0 Then CBOX_ALARM_A.CheckState = CType(value, Windows.Forms.CheckState)
        End Set
    End Property
    Public Property _Led_Alr_B() As Byte
        Get
            Return Led_Alr_B
        End Get
        Set(ByVal value As Byte)
            Led_Alr_B = value
            If value = 0 Then CBOX_ALARM_B.CheckState = CType(value, Windows.Forms.CheckState)
        End Set
    End Property
    Public Property _Alr_A_Contact() As Byte
        Get
            Return Alr_A_Contact
        End Get
        Set(ByVal value As Byte)
            Alr_A_Contact = value
            If value = 0 Then CBOX_ALRA_CONTACT.CheckState = CType(value, Windows.Forms.CheckState)
        End Set
    End Property
    Public Property _Alr_B_Contact() As Byte
        Get
            Return Alr_B_Contact
        End Get
        Set(ByVal value As Byte)
            Alr_B_Contact = value
            If value = 0 Then CBOX_ALRB_CONTACT.CheckState = CType(value, Windows.Forms.CheckState)
        End Set
    End Property
    Public Property _Led_FLT_BRN() As Byte
        Get
            Return Led_FLT_BRN
        End Get
        Set(ByVal value As Byte)
            Led_FLT_BRN = value
            If value = 0 Then CBOX_FLT_BRN.CheckState = CType(value, Windows.Forms.CheckState)
        End Set
    End Property


    'input forcing evaluation

    Public Property _In_Switch() As Byte
        Get
            Return In_Switch
        End Get
        Set(ByVal value As Byte)
            ' Every assignment writes the flag to the device at once, including assignments made
            ' from code. The stored field is set first, because the serial value is read from it.
            In_Switch = value
            TXT_IN_FRC_VALUE.Enabled = CBool(value)
            BT_IN_FRC.Enabled = CBool(value)
            D5254S.DebugInfo.IN_FORCE_SWITCH.value = In_Switch
            D5254S.DebugInfo.IN_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    'output forcing evaluation
    Public Property _Out_Switch() As Byte
        Get
            Return Out_Switch
        End Get
        Set(ByVal value As Byte)
            Out_Switch = value
            TXT_OUT_FRC_VALUE.Enabled = CBool(value)
            BT_OUT_FRC.Enabled = CBool(value)
            D5254S.DebugInfo.OUT_FORCE_SWITCH.value = Out_Switch
            D5254S.DebugInfo.OUT_FORCE_SWITCH.WriteToSerial()

        End Set
    End Property
    'ALR A forcing evaluation
    Public Property _Alr_A_Switch() As Byte
        Get
            Return Alr_A_Switch
        End Get
        Set(ByVal value As Byte)
            Alr_A_Switch = value
            ' Forcing on starts with INACTIVE checked and locked and ACTIVE clickable, and sends
            ' INACTIVE as ALR1_FORCED_STATE so the device matches the panel. Forcing off disables
            ' both and does not send ALR1_FORCED_STATE.
            Alr_Enabled(CB_ALR_A_ACTIVE, CB_ALR_A_INACTIVE, CBool(value))
            If CBool(value) Then _Alr_A_FRC_Status = Alr_Status.Inactive
            D5254S.DebugInfo.ALR1_FORCE_SWITCH.value = Alr_A_Switch
            D5254S.DebugInfo.ALR1_FORCE_SWITCH.WriteToSerial()

        End Set
    End Property
    'ALR B forcing evaluation
    Public Property _Alr_B_Switch() As Byte
        Get
            Return Alr_B_Switch
        End Get
        Set(ByVal value As Byte)
            Alr_B_Switch = value
            Alr_Enabled(CB_ALR_B_ACTIVE, CB_ALR_B_INACTIVE, CBool(value))
            If CBool(value) Then _Alr_B_FRC_Status = Alr_Status.Inactive
            D5254S.DebugInfo.ALR2_FORCE_SWITCH.value = Alr_B_Switch
            D5254S.DebugInfo.ALR2_FORCE_SWITCH.WriteToSerial()

        End Set
    End Property
    ' alarm A virtual status
    Public Property _Alr_A_Virtual_Value() As Byte
        Get
            Return Alr_A_Virtual_Value
        End Get
        Set(ByVal value As Byte)
            Alr_A_Virtual_Value = value
            TXT_ALR_A_VIRTUAL_STATUS.Text = (value)
        End Set
    End Property
    Public Property _Alr_B_Virtual_Value() As Byte
        Get
            Return Alr_B_Virtual_Value
        End Get
        Set(ByVal value As Byte)
            Alr_B_Virtual_Value = value
            TXT_ALR_B_VIRTUAL_STATUS.Text = (value)
        End Set
    End Property

    Public Property _Alr_A_FRC_Status() As Byte
        Get
            Return Alr_A_FRC_Sts
        End Get
        Set(ByVal value As Byte)
            Alr_A_FRC_Sts = value
            ' The stored status is written to the device as soon as it is assigned.
            D5254S.DebugInfo.ALR1_FORCED_STATE.value = Alr_A_FRC_Sts
            D5254S.DebugInfo.ALR1_FORCED_STATE.WriteToSerial()
        End Set
    End Property

    Public Property _Alr_B_FRC_Status() As Byte
        Get
            Return Alr_B_FRC_Sts
        End Get
        Set(ByVal value As Byte)
            Alr_B_FRC_Sts = value
            D5254S.DebugInfo.ALR2_FORCED_STATE.value = Alr_B_FRC_Sts
            D5254S.DebugInfo.ALR2_FORCED_STATE.WriteToSerial()
        End Set
    End Property
    'input forced value
    Public Property _In_Frc_Value() As String
        Get
            Return In_Frc_Value
        End Get
        Set(ByVal value As String)
            In_Frc_Value = value
            ' Parent_pnl is typed Object, so FormattingValues is late-bound and resolved at run
            ' time. It is skipped while no parent is set, and the conversion below still runs.
            If Not IsNothing(Parent_pnl) Then Parent_pnl.FormattingValues()
            ' Ndec2Insert and Ndec2Display are not defined in this class. The forced input is
            ' converted with them before it is written.
            D5254S.DebugInfo.IN_FORCED_VALUE.FromStringFormat(In_Frc_Value, Ndec2Insert, Ndec2Display)
            D5254S.DebugInfo.IN_FORCED_VALUE.WriteToSerial()
        End Set

    End Property
    ' input value
    Public Property _In_Value() As String
        Get
            Return In_Value
        End Get
        Set(ByVal value As String)
            In_Value = value
            TXT_Input_value.Text = value
        End Set

    End Property

    ' Converted input value
    Public Property _Converted_In_Value() As String
        Get
            Return Converted_In_Value
        End Get
        Set(ByVal value As String)
            Converted_In_Value = value
            TXT_Converted_input_value.Text = value
        End Set

    End Property

    ' UnitOfMeasurement
    Private UnitOfMeasurement As String = "---"
    Public Property _UnitOfMeasurement() As String
        Get
            Return UnitOfMeasurement
        End Get
        Set(ByVal value As String)
            UnitOfMeasurement = value
            LB_Unit_InConertedValue.Text = UnitOfMeasurement
            LB_Unit_InValue.Text = UnitOfMeasurement
        End Set

    End Property

    'output forced value
    Public Property _Out_Frc_Value() As Int32
        Get
            Return Out_Frc_Value
        End Get
        Set(ByVal value As Int32)
            Out_Frc_Value = value
            D5254S.DebugInfo.OUT_FORCED_VALUE.FromStringFormat(CStr(Out_Frc_Value), 1, 0)
            D5254S.DebugInfo.OUT_FORCED_VALUE.WriteToSerial()
        End Set
    End Property
    'output value on terminal
    Public Property _Out_Virtual_Value() As Int32
        Get
            Return Out_Virtual_Value
        End Get
        Set(ByVal value As Int32)
            ' The value is only stored here. TXT_OUT_VIRTUAL_VALUE is not updated by this setter.
            Out_Virtual_Value = value
        End Set
    End Property
    ' enable/disable led: function request virtual status
    Friend Sub Led_configuration()
        ' Each term holds either 0 or its own single bit, so the sum equals a bitwise OR: switch
        ' 1, green 2, fault/burnout 4, alarm A 8, alarm B 16, contact A 32, contact B 64. For
        ' example, switch, green and alarm B give 1 + 2 + 16 = 19. The maximum is 127, which fits
        ' the Byte. Any other value in these fields would carry into a neighbouring bit.
        D5254S.DebugInfo.DBG_SWITCH.value = CByte(_Led_Switch + _Led_Green + _Led_Alr_A + _Led_Alr_B + _Led_FLT_BRN + _Alr_A_Contact + _Alr_B_Contact)
        D5254S.DebugInfo.DBG_SWITCH.WriteToSerial()
    End Sub


    'Alr_Enabled method sets the state of enabling/disabling of alarms
    Private Sub Alr_Enabled(ByVal CBOX_Active As CheckBox, ByVal CBOX_Inactive As CheckBox, ByVal Alr_Status As Boolean)

        ' This updates the checkboxes only and writes nothing to the serial link.
        Select Case Alr_Status
            Case True
                CBOX_Inactive.Enabled = Not (Alr_Status)
                CBOX_Inactive.Checked = Alr_Status
                CBOX_Active.Enabled = Alr_Status
                CBOX_Active.Checked = Not (Alr_Status)
            Case False
                CBOX_Inactive.Enabled = Alr_Status
                CBOX_Inactive.Checked = Not (Alr_Status)
                CBOX_Active.Enabled = Alr_Status
                CBOX_Active.Checked = Alr_Status

        End Select
    End Sub
    Public Sub Update_UnitOfMeasurement()
        ' This requires _Parent to be set. Input types other than CURRENT and VOLT leave the
        ' current unit unchanged.
        Select Case Parent_pnl.Pnl_Input._InputType
            Case Pnl_Input.InType.CURRENT
                _UnitOfMeasurement = "[100nA]"
            Case Pnl_Input.InType.VOLT
                _UnitOfMeasurement = "[100µV]"
        End Select
    End Sub

    Private Sub BT_RESET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_RESET.Click
        ' Only the displayed text is cleared. _CommErrors and _ModBusErrors keep their last values
        ' until they are set again.
        TXT_MODBUS_ERRORS.Clear()
        TXT_COMMUNICATION_ERRORS.Clear()
    End Sub

    Private Sub CBOX_LED_SWITCH_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_LED_SWITCH.Click
        Select Case CBOX_LED_SWITCH.CheckState
            Case CheckState.Checked
                _Led_Switch = 1
            Case CheckState.Unchecked
                ' Clearing every bit here makes Led_configuration send 0, so no LED or contact
                ' stays forced once the master switch is off.
                _Led_Switch = 0
                _Led_Green = 0
                _Led_Alr_A = 0
                _Led_Alr_B = 0
                _Led_FLT_BRN = 0
                _Alr_A_Contact = 0
                _Alr_B_Contact = 0

        End Select
        Led_configuration()
    End Sub


    ' green led: 2= BIT1
    Private Sub CBOX_GREEN_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_GREEN.Click
        ' The product is a Double (0 or 2) and is narrowed implicitly to Byte on assignment.
        _Led_Green = CBox_CheckState(CBOX_GREEN) * 2.0
        Led_configuration()
    End Sub

    ' alarm A: 8=BIT3
    Private Sub CBOX_ALARM_A_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_ALARM_A.Click
        _Led_Alr_A = CBox_CheckState(CBOX_ALARM_A) * 8.0
        Led_configuration()
    End Sub

    'alarm B: 16=BIT4
    Private Sub CBOX_ALARM_B_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_ALARM_B.Click
        _Led_Alr_B = CBox_CheckState(CBOX_ALARM_B) * 16.0
        Led_configuration()
    End Sub
    'Alarme A Contact
    Private Sub CBOX_ALRA_CONTACT_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_ALRA_CONTACT.Click
        _Alr_A_Contact = CBox_CheckState(CBOX_ALRA_CONTACT) * 32.0
        Led_configuration()
    End Sub
    'Alarm B Contact
    Private Sub CBOX_ALRB_CONTACT_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_ALRB_CONTACT.Click
        _Alr_B_Contact = CBox_CheckState(CBOX_ALRB_CONTACT) * 64.0
        Led_configuration()
    End Sub

    ' Fault\ Burnout led: 4=BIT2
    Private Sub CBOX_FLT_BRN_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_FLT_BRN.Click
        _Led_FLT_BRN = CBox_CheckState(CBOX_FLT_BRN) * 4.0
        Led_configuration()
    End Sub


    'control panel checkbox for input forced value
    Private Sub CB_IN_FRC_SWITCH_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_IN_FRC_SWITCH.Click
        _In_Switch = CBox_CheckState(CB_IN_FRC_SWITCH)
    End Sub


    'control panel checkbox for output forced value
    Private Sub CB_OUT_FRC_SWITCH_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_OUT_FRC_SWITCH.Click
        _Out_Switch = CBox_CheckState(CB_OUT_FRC_SWITCH)
    End Sub

    'control panel checkbox for alarm A forced value
    Private Sub CB_FRC_ALARM_A_SWITCH_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_FRC_ALARM_A_SWITCH.Click
        _Alr_A_Switch = CBox_CheckState(CB_FRC_ALARM_A_SWITCH)
    End Sub

    'control panel checkbox for alarm B forced value
    Private Sub CB_FRC_ALARM_B_SWITCH_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_FRC_ALARM_B_SWITCH.Click
        _Alr_B_Switch = CBox_CheckState(CB_FRC_ALARM_B_SWITCH)
    End Sub

    'alarm inactivate control panel
    Private Sub CB_ALR_A_INACTIVE_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ALR_A_INACTIVE.Click
        _Alr_A_FRC_Status = Alr_Status.Inactive
        CB_ALR_A_ACTIVE.Checked = Not (CB_ALR_A_INACTIVE.Checked)
        CB_ALR_A_INACTIVE.Enabled = Not (CB_ALR_A_INACTIVE.Checked)
        CB_ALR_A_ACTIVE.Enabled = Not (CB_ALR_A_INACTIVE.Enabled)

    End Sub

    'alarm active control panel
    Private Sub CB_ALR_A_ACTIVE_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ALR_A_ACTIVE.Click
        ' Click runs after the box has toggled. Disabling the clicked box and enabling its
        ' partner makes the pair act like radio buttons, so the forced state cannot be left
        ' unchecked.
        _Alr_A_FRC_Status = Alr_Status.Active
        CB_ALR_A_INACTIVE.Checked = Not (CB_ALR_A_ACTIVE.Checked)
        CB_ALR_A_ACTIVE.Enabled = Not (CB_ALR_A_ACTIVE.Checked)
        CB_ALR_A_INACTIVE.Enabled = Not (CB_ALR_A_ACTIVE.Enabled)


    End Sub

    'alarm inactivate control panel
    Private Sub CB_ALR_B_INACTIVE_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ALR_B_INACTIVE.Click
        _Alr_B_FRC_Status = Alr_Status.Inactive
        CB_ALR_B_ACTIVE.Checked = Not (CB_ALR_B_INACTIVE.Checked)
        CB_ALR_B_INACTIVE.Enabled = Not (CB_ALR_B_INACTIVE.Checked)
        CB_ALR_B_ACTIVE.Enabled = Not (CB_ALR_B_INACTIVE.Enabled)
    End Sub

    'alarm active control panel
    Private Sub CB_ALR_B_ACTIVE_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ALR_B_ACTIVE.Click
        _Alr_B_FRC_Status = Alr_Status.Active
        ' ACTIVE is checked at this point, so CInt(Not True) gives 0, which is Unchecked.
        CB_ALR_B_INACTIVE.CheckState = CInt(Not (CB_ALR_B_ACTIVE.Checked))
        CB_ALR_B_ACTIVE.Enabled = Not (CB_ALR_B_ACTIVE.Checked)

        CB_ALR_B_INACTIVE.Enabled = Not (CB_ALR_B_ACTIVE.Enabled)

    End Sub
    'Function cbox_checkstate provides the value of checkbox
    Private Function CBox_CheckState(ByVal CBOX As CheckBox) As Byte
        ' An Indeterminate state counts as unchecked.
        Select Case CBOX.CheckState
            Case CheckState.Checked
                Return 1
            Case Else
                Return 0
        End Select
    End Function

    'control panel for output force textbox input value
    Private Sub TXT_OUT_FRC_VALUE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_OUT_FRC_VALUE.LostFocus
        ' The text is normalized through a 16-bit integer, so "007" becomes "7" and "3.5" becomes
        ' "4" (rounded to even). Only values from -32768 to 32767 convert.
        ' Text that does not convert is left as typed.
        If (TXT_OUT_FRC_VALUE.Text <> "") Then
            Try
                TXT_OUT_FRC_VALUE.Text = CInt(CShort(TXT_OUT_FRC_VALUE.Text))
            Catch ex As InvalidCastException
            Catch ex As OverflowException
            End Try
        End If
    End Sub

    Private Sub BT_IN_FRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_IN_FRC.Click
        If Not General.IsNumber(TXT_IN_FRC_VALUE.Text.Trim) Then
            ' Non-numeric or blank text forces 0, which is converted to the string "0".
            _In_Frc_Value = 0
        Else
            _In_Frc_Value = TXT_IN_FRC_VALUE.Text.Trim
        End If

    End Sub

    Private Sub BT_OUT_FRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_OUT_FRC.Click
        If Not General.IsNumber(TXT_OUT_FRC_VALUE.Text.Trim) Then
            _Out_Frc_Value = 0
        Else
            ' The trimmed text is converted implicitly to Int32 before it is stored and written.
            _Out_Frc_Value = TXT_OUT_FRC_VALUE.Text.Trim
        End If
    End Sub

End Class
