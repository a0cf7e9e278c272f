' Drives a debug panel that forces LED states, input values, output values and an alarm state on a
' device, and sends each change as soon as it is made. Check box and button handlers assign the
' underscore-prefixed properties. Each setter stores the value in its field and updates the
' controls that depend on it. For forcing settings, the setter also writes the matching
' D5212Q.DebugInfo entry and calls WriteToSerial. All LED boxes share one register: each handler
' stores its box's bit weight or 0, and Led_configuration adds the eight fields into DBG_SWITCH
' and sends the whole value. Input readings and error counters flow the other way: they are
' assigned from outside and only shown in text boxes.
Imports Microsoft.VisualBasic.PowerPacks
Imports CommonDll.Math
Imports System.Math


''' <summary>
''' Getters return the field last written by their setter. Nothing in this class reads values back
''' from DebugInfo.
''' </summary>
Public Class Pnl_Debug
    ''' <summary>
    ''' These values match what the two alarm state boxes pass to _Alr_FRC_Status: INACTIVE sends 0
    ''' and ACTIVE sends 1. Alr_Enabled treats a stored 0 as inactive and any other stored value as
    ''' active.
    ''' </summary>
    Enum Alr_Status
        Inactive = 0
        Active = 1
    End Enum


    ''' <summary>
    ''' Each LED field holds either 0 or its own bit weight, as set by the click handlers: switch 1,
    ''' green 2, FLT1 4, FLT2 8, FLT3 16, FLT4 32, bus 64, alarm 128. The weights do not overlap, so
    ''' their sum in Led_configuration is a bit mask that fits in a Byte.
    ''' </summary>
    Dim Led_Switch As Byte
    Dim Led_Green As Byte
    Dim Led_Alr As Byte
    Dim Led_FLT1 As Byte
    Dim Led_FLT2 As Byte
    Dim Led_FLT3 As Byte
    Dim Led_FLT4 As Byte
    Dim Led_FLT_ON_BUS As Byte

    ''' <summary>
    ''' Forcing switches hold 0 or 1 from CBox_CheckState. The same value enables the matching value
    ''' box and button and is sent to the device.
    ''' </summary>
    Dim In1_Switch As Byte
    Dim In2_Switch As Byte
    Dim In3_Switch As Byte
    Dim In4_Switch As Byte

    ''' <summary>
    ''' Forced input values are kept as Integer although their properties take strings, so the text
    ''' is converted to a whole number when assigned.
    ''' </summary>
    Dim In1_Frc_Value As Integer
    Dim In2_Frc_Value As Integer
    Dim In3_Frc_Value As Integer
    Dim In4_Frc_Value As Integer

    ''' <summary>
    ''' Last input readings passed in from outside; the panel only displays them.
    ''' </summary>
    Dim In1_Value As Integer
    Dim In2_Value As Integer
    Dim In3_Value As Integer
    Dim In4_Value As Integer

    Dim Alr_Switch As Byte
    Dim Alr_Virtual_Value As Byte
    ''' <summary>
    ''' Keeps the alarm state last sent. Alr_Enabled reads it to decide which state box to check
    ''' when forcing is switched back on.
    ''' </summary>
    Dim Alr_Sts As Alr_Status

    Dim Out1_Frc_Value As Integer
    Dim Out2_Frc_Value As Integer
    Dim Out3_Frc_Value As Integer
    Dim Out4_Frc_Value As Integer

    Dim Out1_Switch As Byte
    Dim Out2_Switch As Byte
    Dim Out3_Switch As Byte
    Dim Out4_Switch As Byte

    ''' <summary>
    ''' Error counters are only stored and displayed; this class never changes them itself.
    ''' </summary>
    Dim CommErrors As Integer
    Dim ModBusErrors As Integer

    Dim Parent_pnl As Object = Nothing

    Public Property _Parent As Object
        Get
            Return Parent_pnl
        End Get
        Set(value As Object)
            Parent_pnl = value
            Refresh()
        End Set
    End Property

    Public Property _CommErrors As Integer
        Get
            Return CommErrors
        End Get
        Set(value As Integer)
            ' The Integer is converted to its decimal text for the box, so the display follows
            ' each assignment, including 0.
            CommErrors = value
            TXT_COMMUNICATION_ERRORS.Text = value
        End Set
    End Property

    Public Property _ModBusErrors As Integer
        Get
            Return ModBusErrors
        End Get
        Set(value As Integer)
            ModBusErrors = value
            TXT_MODBUS_ERRORS.Text = value
        End Set
    End Property


    '   LED TAB

    Public Property _Led_Switch As Byte
        Get
            Return Led_Switch
        End Get
        Set(ByVal value As Byte)
            ' Byte to Boolean: any nonzero value enables the six LED boxes listed here and 0
            ' disables them. The bus box is not in this list and keeps whatever enabled state it
            ' has.
            Led_Switch = value
            CBOX_GREEN.Enabled = value
            CBOX_ALARM.Enabled = value
            CBOX_FAULT1.Enabled = value
            CBOX_FAULT2.Enabled = value
            CBOX_FAULT3.Enabled = value
            CBOX_FAULT4.Enabled = value
        End Set
    End Property

    Public Property _Led_Green As Byte
        Get
            Return Led_Green
        End Get
        Set(ByVal value As Byte)
            Led_Green = value
            ' Only a zero clears the box. These setters are reached either from the box's own
            ' click, when the box already shows the new state, or with 0 from the master switch,
            ' when the box must be cleared to match.
            If value = 0 Then
                CBOX_GREEN.CheckState = value
            End If
        End Set
    End Property

    Public Property _Led_Alr As Byte
        Get
            Return Led_Alr
        End Get
        Set(ByVal value As Byte)
            Led_Alr = value
            If value = 0 Then
                CBOX_ALARM.CheckState = value
            End If
        End Set
    End Property

    Public Property _Led_FLT1 As Byte
        Get
            Return Led_FLT1
        End Get
        Set(ByVal value As Byte)
            Led_FLT1 = value
            If value = 0 Then
                CBOX_FAULT1.CheckState = value
            End If
        End Set
    End Property

    Public Property _Led_FLT2 As Byte
        Get
            Return Led_FLT2
        End Get
        Set(ByVal value As Byte)
            Led_FLT2 = value
            If value = 0 Then
                CBOX_FAULT2.CheckState = value
            End If
        End Set
    End Property

    Public Property _Led_FLT3 As Byte
        Get
            Return Led_FLT3
        End Get
        Set(ByVal value As Byte)
            Led_FLT3 = value
            If value = 0 Then
                CBOX_FAULT3.CheckState = value
            End If
        End Set
    End Property

    Public Property _Led_FLT4 As Byte
        Get
            Return Led_FLT4
        End Get
        Set(ByVal value As Byte)
            Led_FLT4 = value
            If value = 0 Then
                CBOX_FAULT4.CheckState = value
            End If
        End Set
    End Property

    Public Property _Led_FLT_ON_BUS As Byte
        Get
            Return Led_FLT_ON_BUS
        End Get
        Set(ByVal value As Byte)
            Led_FLT_ON_BUS = value
            If value = 0 Then
                CBOX_FAULT_BUS.CheckState = value
            End If
        End Set
    End Property



    ' "Forcing enabled" --> button enabled

    Public Property _In1_Switch As Byte
        Get
            Return In1_Switch
        End Get
        Set(ByVal value As Byte)
            ' The same Byte both enables the value box and button (nonzero gives True) and goes to
            ' IN1_FORCE_SWITCH. This keeps the panel and the device in step.
            In1_Switch = value
            TXT_IN1_FRC_VALUE.Enabled = value
            BT_IN1_FRC.Enabled = value
            D5212Q.DebugInfo.IN1_FORCE_SWITCH.value = In1_Switch
            D5212Q.DebugInfo.IN1_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _In2_Switch As Byte
        Get
            Return In2_Switch
        End Get
        Set(ByVal value As Byte)
            ' Same order as the first input: store, enable controls, write the DebugInfo entry,
            ' then send.
            In2_Switch = value
            TXT_IN2_FRC_VALUE.Enabled = value
            BT_IN2_FRC.Enabled = value
            D5212Q.DebugInfo.IN2_FORCE_SWITCH.value = In2_Switch
            D5212Q.DebugInfo.IN2_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _In3_Switch As Byte
        Get
            Return In3_Switch
        End Get
        Set(ByVal value As Byte)
            In3_Switch = value
            TXT_IN3_FRC_VALUE.Enabled = value
            BT_IN3_FRC.Enabled = value
            D5212Q.DebugInfo.IN3_FORCE_SWITCH.value = In3_Switch
            D5212Q.DebugInfo.IN3_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _In4_Switch As Byte
        Get
            Return In4_Switch
        End Get
        Set(ByVal value As Byte)
            In4_Switch = value
            TXT_IN4_FRC_VALUE.Enabled = value
            BT_IN4_FRC.Enabled = value
            D5212Q.DebugInfo.IN4_FORCE_SWITCH.value = In4_Switch
            D5212Q.DebugInfo.IN4_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored Integer as text, so "12.6" assigned earlier reads back as
    ''' "13".
    ''' </summary>
    Public Property _In1_Frc_Value As String
        Get
            Return In1_Frc_Value
        End Get
        Set(ByVal value As String)
            ' Assigning the string to the Integer field converts it and rounds fractions to even
            ' on ties ("2.5" gives 2, "3.5" gives 4). Text that is not numeric raises
            ' InvalidCastException here, before anything is sent.
            In1_Frc_Value = value
            ' The converted Integer, not the original text, is passed to FromStringFormat.
            ' WriteToSerial then sends it.
            D5212Q.DebugInfo.IN1_FORCED_VALUE.FromStringFormat(In1_Frc_Value, 1, 0)
            D5212Q.DebugInfo.IN1_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _In2_Frc_Value As String
        Get
            Return In2_Frc_Value
        End Get
        Set(ByVal value As String)
            In2_Frc_Value = value
            D5212Q.DebugInfo.IN2_FORCED_VALUE.FromStringFormat(In2_Frc_Value, 1, 0)
            D5212Q.DebugInfo.IN2_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _In3_Frc_Value As String
        Get
            Return In3_Frc_Value
        End Get
        Set(ByVal value As String)
            In3_Frc_Value = value
            D5212Q.DebugInfo.IN3_FORCED_VALUE.FromStringFormat(In3_Frc_Value, 1, 0)
            D5212Q.DebugInfo.IN3_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _In4_Frc_Value As String
        Get
            Return In4_Frc_Value
        End Get
        Set(ByVal value As String)
            In4_Frc_Value = value
            D5212Q.DebugInfo.IN4_FORCED_VALUE.FromStringFormat(In4_Frc_Value, 1, 0)
            D5212Q.DebugInfo.IN4_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _In1_Value As String
        Get
            Return In1_Value
        End Get
        Set(ByVal value As String)
            ' The field receives the Integer conversion, but the box shows the string as passed.
            ' For "3.7", the box shows "3.7" while the getter returns "4".
            In1_Value = value
            TXT_IN1_VALUE.Text = value
        End Set
    End Property

    Public Property _In2_Value As String
        Get
            Return In2_Value
        End Get
        Set(ByVal value As String)
            In2_Value = value
            TXT_IN2_VALUE.Text = value
        End Set
    End Property

    Public Property _In3_Value As String
        Get
            Return In3_Value
        End Get
        Set(ByVal value As String)
            In3_Value = value
            TXT_IN3_VALUE.Text = value
        End Set
    End Property

    Public Property _In4_Value As String
        Get
            Return In4_Value
        End Get
        Set(ByVal value As String)
            In4_Value = value
            TXT_IN4_VALUE.Text = value
        End Set
    End Property

    ' OUTPUTS

    Public Property _Out1_Switch As Byte
        Get
            Return Out1_Switch
        End Get
        Set(ByVal value As Byte)
            ' Output switches follow the same order as input switches: store, enable the value box
            ' and button, write the DebugInfo entry, send.
            Out1_Switch = value
            TXT_OUT1_FRC_VALUE.Enabled = value
            BT_OUT1_FRC.Enabled = value
            D5212Q.DebugInfo.OUT1_FORCE_SWITCH.value = Out1_Switch
            D5212Q.DebugInfo.OUT1_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _Out2_Switch As Byte
        Get
            Return Out2_Switch
        End Get
        Set(ByVal value As Byte)
            Out2_Switch = value
            TXT_OUT2_FRC_VALUE.Enabled = value
            BT_OUT2_FRC.Enabled = value
            D5212Q.DebugInfo.OUT2_FORCE_SWITCH.value = Out2_Switch
            D5212Q.DebugInfo.OUT2_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _Out3_Switch As Byte
        Get
            Return Out3_Switch
        End Get
        Set(ByVal value As Byte)
            Out3_Switch = value
            TXT_OUT3_FRC_VALUE.Enabled = value
            BT_OUT3_FRC.Enabled = value
            D5212Q.DebugInfo.OUT3_FORCE_SWITCH.value = Out3_Switch
            D5212Q.DebugInfo.OUT3_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _Out4_Switch As Byte
        Get
            Return Out4_Switch
        End Get
        Set(ByVal value As Byte)
            Out4_Switch = value
            TXT_OUT4_FRC_VALUE.Enabled = value
            BT_OUT4_FRC.Enabled = value
            D5212Q.DebugInfo.OUT4_FORCE_SWITCH.value = Out4_Switch
            D5212Q.DebugInfo.OUT4_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _Out1_Frc_Value As Integer
        Get
            Return Out1_Frc_Value
        End Get
        Set(ByVal value As Integer)
            ' Output values arrive already as Integer from the button handlers. They are 0 when
            ' IsNumber rejects the box text.
            Out1_Frc_Value = value
            D5212Q.DebugInfo.OUT1_FORCED_VALUE.FromStringFormat(Out1_Frc_Value, 1, 0)
            D5212Q.DebugInfo.OUT1_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _Out2_Frc_Value As Integer
        Get
            Return Out2_Frc_Value
        End Get
        Set(ByVal value As Integer)
            Out2_Frc_Value = value
            D5212Q.DebugInfo.OUT2_FORCED_VALUE.FromStringFormat(Out2_Frc_Value, 1, 0)
            D5212Q.DebugInfo.OUT2_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _Out3_Frc_Value As Integer
        Get
            Return Out3_Frc_Value
        End Get
        Set(ByVal value As Integer)
            Out3_Frc_Value = value
            D5212Q.DebugInfo.OUT3_FORCED_VALUE.FromStringFormat(Out3_Frc_Value, 1, 0)
            D5212Q.DebugInfo.OUT3_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _Out4_Frc_Value As Integer
        Get
            Return Out4_Frc_Value
        End Get
        Set(ByVal value As Integer)
            Out4_Frc_Value = value
            D5212Q.DebugInfo.OUT4_FORCED_VALUE.FromStringFormat(Out4_Frc_Value, 1, 0)
            D5212Q.DebugInfo.OUT4_FORCED_VALUE.WriteToSerial()
        End Set
    End Property

    Public Property _Alr_Switch As Byte
        Get
            Return Alr_Switch
        End Get
        Set(ByVal value As Byte)
            Alr_Switch = value
            ' The Byte becomes a Boolean for Alr_Enabled: 0 locks both state boxes, and any other
            ' value restores the box of the state last sent. Only the switch is written to the
            ' device here; the state itself is not resent.
            Alr_Enabled(CB_ALR_ACTIVE, CB_ALR_INACTIVE, value)
            D5212Q.DebugInfo.ALR1_FORCE_SWITCH.value = Alr_Switch
            D5212Q.DebugInfo.ALR1_FORCE_SWITCH.WriteToSerial()
        End Set
    End Property

    Public Property _Alr_Virtual_Value As Byte
        Get
            Return Alr_Virtual_Value
        End Get
        Set(ByVal value As Byte)
            Alr_Virtual_Value = value
            ' This value is only shown; nothing in this class sends it to the device.
            TXT_ALR_VIRTUAL_STATUS.Text = value

        End Set
    End Property

    Public Property _Alr_FRC_Status As Byte
        Get
            Return Alr_Sts
        End Get
        Set(ByVal value As Byte)
            ' The Byte is stored as Alr_Status, so 0 and 1 map to Inactive and Active. Alr_Enabled
            ' reads this value on the next switch-on.
            Alr_Sts = value
            D5212Q.DebugInfo.ALR1_FORCED_STATE.value = Alr_Sts
            D5212Q.DebugInfo.ALR1_FORCED_STATE.WriteToSerial()
        End Set
    End Property

    Friend Sub Led_configuration()
        ' Example: master on with green and FLT2 checked gives 1 + 2 + 8 = 11. Every LED handler
        ' calls this after changing one field, so the whole register is resent each time rather
        ' than a single bit.
        D5212Q.DebugInfo.DBG_SWITCH.value = _Led_Switch + _Led_Green + _Led_Alr + _Led_FLT1 + _Led_FLT2 + _Led_FLT3 + _Led_FLT4 + _Led_FLT_ON_BUS
        D5212Q.DebugInfo.DBG_SWITCH.WriteToSerial()
    End Sub

    ''' <summary>
    ''' Check boxes only. ALR1_FORCED_STATE is sent only through _Alr_FRC_Status, so the state last
    ''' sent stays on the device. Switching on checks and locks the box of the state last sent and
    ''' leaves the other clickable. Switching off checks INACTIVE and disables both.
    ''' </summary>
    Private Sub Alr_Enabled(CBOX_Active As CheckBox, CBOX_Inactive As CheckBox, Alr_Status As Boolean)
        ' The caller passes a Byte, and any nonzero Byte selects Case True.
        Select Case Alr_Status
            Case True
                ' Example with Alr_Sts = 1: INACTIVE becomes unchecked and enabled, and ACTIVE
                ' becomes checked and disabled.
                CBOX_Inactive.Checked = (Alr_Sts = 0)
                CBOX_Inactive.Enabled = Not CBOX_Inactive.Checked
                CBOX_Active.Enabled = CBOX_Inactive.Checked
                CBOX_Active.Checked = Not CBOX_Inactive.Checked

            Case False
                ' Alr_Sts is left untouched here, so switching on again restores the earlier
                ' state's box rather than INACTIVE.
                CBOX_Inactive.Enabled = Alr_Status
                CBOX_Inactive.Checked = Not Alr_Status
                CBOX_Active.Enabled = Alr_Status
                CBOX_Active.Checked = Alr_Status

        End Select

    End Sub

    ''' <summary>
    ''' Click is raised after the check box has toggled, so CheckState is already the new
    ''' state. Toggling with the keyboard raises Click as well.
    ''' </summary>
    Private Sub CBOX_LED_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CBOX_LED_SWITCH.Click
        Select Case CBOX_LED_SWITCH.CheckState
            Case CheckState.Checked
                ' Only bit 1 is set here. Switching off zeroes every LED field, so switching on
                ' again starts at 1 with no LED forced until a box is clicked.
                _Led_Switch = 1

            Case CheckState.Unchecked
                ' Each zero also unchecks its box through its setter. When the bus box was
                ' checked, clearing it raises its CheckedChanged handler, which stores 0 again and
                ' sends DBG_SWITCH before the send below.
                _Led_Switch = 0
                _Led_Green = 0
                _Led_Alr = 0
                _Led_FLT1 = 0
                _Led_FLT2 = 0
                _Led_FLT3 = 0
                _Led_FLT4 = 0
                _Led_FLT_ON_BUS = 0
        End Select
        Led_configuration()

    End Sub

    Private Sub CBOX_GREEN_MouseClick(sender As Object, e As System.EventArgs) Handles CBOX_GREEN.Click
        ' CBox_CheckState gives 0 or 1, scaled to this box's weight: checked green stores 2,
        ' unchecked stores 0.
        _Led_Green = CBox_CheckState(CBOX_GREEN) * 2
        Led_configuration()

    End Sub

    Private Sub CBOX_FAULT1_MouseClick(sender As Object, e As System.EventArgs) Handles CBOX_FAULT1.Click
        _Led_FLT1 = CBox_CheckState(CBOX_FAULT1) * 4
        Led_configuration()

    End Sub

    Private Sub CBOX_FAULT2_MouseClick(sender As Object, e As System.EventArgs) Handles CBOX_FAULT2.Click
        _Led_FLT2 = CBox_CheckState(CBOX_FAULT2) * 8
        Led_configuration()

    End Sub

    Private Sub CBOX_FAULT3_MouseClick(sender As Object, e As System.EventArgs) Handles CBOX_FAULT3.Click
        _Led_FLT3 = CBox_CheckState(CBOX_FAULT3) * 16
        Led_configuration()

    End Sub

    Private Sub CBOX_FAULT4_MouseClick(sender As Object, e As System.EventArgs) Handles CBOX_FAULT4.Click
        _Led_FLT4 = CBox_CheckState(CBOX_FAULT4) * 32
        Led_configuration()

    End Sub

    Private Sub CBOX_FAULT_BUS_CheckedChanged(sender As Object, e As System.EventArgs) Handles CBOX_FAULT_BUS.CheckedChanged
        ' This box reacts to CheckedChanged, not Click, so the handler also runs when code changes
        ' the box, such as the master switch clearing it.
        _Led_FLT_ON_BUS = CBox_CheckState(CBOX_FAULT_BUS) * 64
        Led_configuration()

    End Sub

    Private Sub CBOX_ALARM_MouseClick(sender As Object, e As System.EventArgs) Handles CBOX_ALARM.Click
        ' Alarm uses the top weight, 128. With all eight fields set, the sum is 255, the largest
        ' Byte.
        _Led_Alr = CBox_CheckState(CBOX_ALARM) * 128
        Led_configuration()
    End Sub

    'INPUTS

    Private Sub CB_FRC_ALARM_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_FRC_ALARM_SWITCH.Click
        ' Sends the alarm forcing switch through the setter, then resends DBG_SWITCH with the LED
        ' fields unchanged.
        _Alr_Switch = CBox_CheckState(CB_FRC_ALARM_SWITCH)
        Led_configuration()

    End Sub

    Private Sub CB_ALR_INACTIVE_MouseClick(sender As Object, e As System.EventArgs) Handles CB_ALR_INACTIVE.Click

        ' Sets and sends state 0 first. The box can only be clicked while it is enabled, which
        ' here means unchecked, so after the click it is checked. ACTIVE becomes unchecked and
        ' clickable, and INACTIVE is locked.
        _Alr_FRC_Status = 0
        CB_ALR_ACTIVE.Checked = Not CB_ALR_INACTIVE.Checked
        CB_ALR_INACTIVE.Enabled = Not CB_ALR_INACTIVE.Checked
        CB_ALR_ACTIVE.Enabled = Not CB_ALR_INACTIVE.Enabled

    End Sub

    Private Sub CB_ALR_ACTIVE_MouseClick(sender As Object, e As System.EventArgs) Handles CB_ALR_ACTIVE.Click
        ' Mirror of the INACTIVE handler with state 1: ACTIVE ends checked and locked, and
        ' INACTIVE ends unchecked and clickable.
        _Alr_FRC_Status = 1
        CB_ALR_INACTIVE.Checked = Not CB_ALR_ACTIVE.Checked
        CB_ALR_ACTIVE.Enabled = Not CB_ALR_ACTIVE.Checked
        CB_ALR_INACTIVE.Enabled = Not CB_ALR_ACTIVE.Enabled


    End Sub

    Private Sub CB_IN1_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_IN1_FRC_SWITCH.Click
        ' The setter does both the control update and the serial write, so nothing else is needed
        ' here.
        _In1_Switch = CBox_CheckState(CB_IN1_FRC_SWITCH)
    End Sub

    Private Sub CB_IN2_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_IN2_FRC_SWITCH.Click
        _In2_Switch = CBox_CheckState(CB_IN2_FRC_SWITCH)
    End Sub

    Private Sub CB_IN3_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_IN3_FRC_SWITCH.Click
        _In3_Switch = CBox_CheckState(CB_IN3_FRC_SWITCH)
    End Sub

    Private Sub CB_IN4_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_IN4_FRC_SWITCH.Click
        _In4_Switch = CBox_CheckState(CB_IN4_FRC_SWITCH)
    End Sub

    Private Sub CB_OUT1_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_OUT1_FRC_SWITCH.Click
        ' As with inputs, the output setter handles both the controls and the send.
        _Out1_Switch = CBox_CheckState(CB_OUT1_FRC_SWITCH)
    End Sub

    Private Sub CB_OUT2_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_OUT2_FRC_SWITCH.Click
        _Out2_Switch = CBox_CheckState(CB_OUT2_FRC_SWITCH)
    End Sub

    Private Sub CB_OUT3_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_OUT3_FRC_SWITCH.Click
        _Out3_Switch = CBox_CheckState(CB_OUT3_FRC_SWITCH)
    End Sub

    Private Sub CB_OUT4_FRC_SWITCH_MouseClick(sender As Object, e As System.EventArgs) Handles CB_OUT4_FRC_SWITCH.Click
        _Out4_Switch = CBox_CheckState(CB_OUT4_FRC_SWITCH)
    End Sub

    ''' <summary>
    ''' Only Checked maps to 1; Unchecked and Indeterminate both give 0.
    ''' </summary>
    Private Function CBox_CheckState(CBOX As CheckBox) As Byte
        If CBOX.CheckState = CheckState.Checked Then
            CBox_CheckState = 1
        Else
            CBox_CheckState = 0
        End If
    End Function

    ' OUTPUTS

    Private Sub TXT_OUT1_FRC_VALUE_TextChanged(sender As Object, e As System.EventArgs) Handles TXT_OUT1_FRC_VALUE.LostFocus
        ' An empty box is left as is. Otherwise CShort limits the text to -32768..32767 and rounds
        ' fractions (e.g. "007" becomes "7", "12.6" becomes "13"). Text outside that range and
        ' non-numeric text are left as typed.
        If TXT_OUT1_FRC_VALUE.Text = "" Then
        Else
            Try
                ' CInt widens the rounded Short back for the text assignment. A caught exception
                ' leaves the text exactly as typed.
                TXT_OUT1_FRC_VALUE.Text = CInt(CShort(TXT_OUT1_FRC_VALUE.Text))
            Catch ex As InvalidCastException
            Catch ex As OverflowException
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs on LostFocus, so the text is rewritten only when the box loses focus, not while typing.
    ''' It uses the same Short normalisation as the first output box: "40000" stays "40000" because
    ''' the OverflowException is caught.
    ''' </summary>
    Private Sub TXT_OUT2_FRC_VALUE_TextChanged(sender As Object, e As System.EventArgs) Handles TXT_OUT2_FRC_VALUE.LostFocus
        If TXT_OUT2_FRC_VALUE.Text = "" Then
        Else
            Try
                TXT_OUT2_FRC_VALUE.Text = CInt(CShort(TXT_OUT2_FRC_VALUE.Text))
            Catch ex As InvalidCastException
            Catch ex As OverflowException
            End Try
        End If
    End Sub

    Private Sub TXT_OUT3_FRC_VALUE_TextChanged(sender As Object, e As System.EventArgs) Handles TXT_OUT3_FRC_VALUE.LostFocus
        If TXT_OUT3_FRC_VALUE.Text = "" Then
        Else
            Try
                TXT_OUT3_FRC_VALUE.Text = CInt(CShort(TXT_OUT3_FRC_VALUE.Text))
            Catch ex As InvalidCastException
            Catch ex As OverflowException
            End Try
        End If
    End Sub

    Private Sub TXT_OUT4_FRC_VALUE_TextChanged(sender As Object, e As System.EventArgs) Handles TXT_OUT4_FRC_VALUE.LostFocus
        If TXT_OUT4_FRC_VALUE.Text = "" Then
        Else
            Try
                TXT_OUT4_FRC_VALUE.Text = CInt(CShort(TXT_OUT4_FRC_VALUE.Text))
            Catch ex As InvalidCastException
            Catch ex As OverflowException
            End Try
        End If
    End Sub

    Private Sub BT_IN1_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_IN1_FRC.Click
        ' IsNumber from CommonDll decides whether the text is used. Rejected text forces 0, and
        ' accepted text is trimmed and passed to the string property, which converts it to
        ' Integer.
        If Not CommonDll.General.IsNumber(TXT_IN1_FRC_VALUE.Text.Trim) Then
            _In1_Frc_Value = 0
        Else
            _In1_Frc_Value = TXT_IN1_FRC_VALUE.Text.Trim
        End If
    End Sub

    Private Sub BT_IN2_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_IN2_FRC.Click
        ' Same rule as the first input button: rejected text sends 0.
        If Not CommonDll.General.IsNumber(TXT_IN2_FRC_VALUE.Text.Trim) Then
            _In2_Frc_Value = 0
        Else
            _In2_Frc_Value = TXT_IN2_FRC_VALUE.Text.Trim
        End If
    End Sub

    Private Sub BT_IN3_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_IN3_FRC.Click
        If Not CommonDll.General.IsNumber(TXT_IN3_FRC_VALUE.Text.Trim) Then
            _In3_Frc_Value = 0
        Else
            _In3_Frc_Value = TXT_IN3_FRC_VALUE.Text.Trim
        End If
    End Sub

    Private Sub BT_IN4_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_IN4_FRC.Click
        If Not CommonDll.General.IsNumber(TXT_IN4_FRC_VALUE.Text.Trim) Then
            _In4_Frc_Value = 0
        Else
            _In4_Frc_Value = TXT_IN4_FRC_VALUE.Text.Trim
        End If
    End Sub

    Private Sub BT_OUT1_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_OUT1_FRC.Click
        ' Clicking the button normally moves focus off the value box first, so its LostFocus
        ' normalisation runs before this handler. Text outside the Short range is still left as
        ' typed, so CInt here can send, for example, 40000.
        If Not CommonDll.General.IsNumber(TXT_OUT1_FRC_VALUE.Text.Trim) Then
            _Out1_Frc_Value = 0
        Else
            _Out1_Frc_Value = CInt(TXT_OUT1_FRC_VALUE.Text.Trim)
        End If
    End Sub

    Private Sub BT_OUT2_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_OUT2_FRC.Click
        ' Same conversion as the first output button; the setter then writes and sends the value.
        If Not CommonDll.General.IsNumber(TXT_OUT2_FRC_VALUE.Text.Trim) Then
            _Out2_Frc_Value = 0
        Else
            _Out2_Frc_Value = CInt(TXT_OUT2_FRC_VALUE.Text.Trim)
        End If
    End Sub

    Private Sub BT_OUT3_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_OUT3_FRC.Click
        If Not CommonDll.General.IsNumber(TXT_OUT3_FRC_VALUE.Text.Trim) Then
            _Out3_Frc_Value = 0
        Else
            _Out3_Frc_Value = CInt(TXT_OUT3_FRC_VALUE.Text.Trim)
        End If
    End Sub

    Private Sub BT_OUT4_FRC_Click(sender As System.Object, e As System.EventArgs) Handles BT_OUT4_FRC.Click
        If Not CommonDll.General.IsNumber(TXT_OUT4_FRC_VALUE.Text.Trim) Then
            _Out4_Frc_Value = 0
        Else
            _Out4_Frc_Value = CInt(TXT_OUT4_FRC_VALUE.Text.Trim)
        End If
    End Sub

End Class
