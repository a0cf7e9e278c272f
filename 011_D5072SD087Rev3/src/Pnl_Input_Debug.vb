' Provides a debug and calibration panel whose text boxes, check boxes and buttons read and write
' items held in the shared GlobalVars.D5072 object, under DebugInfo, CalibInfo and ConfigInfo.
' Each property wraps one item: it converts between the item's Long value and ULong, and the
' setter echoes the stored value into the matching text box. Measured calibration values are
' copied into CalibInfo as each box loses focus. The store buttons reread the other boxes and then
' call CalibInfo.Write, followed by EepromStore writes. Check boxes and force buttons assign one
' item's value and then call Write(1) on that same item, and Initialization fills the calibration
' boxes from CalibInfo.
Partial Public Class Pnl_Input_Debug
      ''' <summary>
      ''' InitializeComponent creates the controls that the handlers and property setters below use,
      ''' so it has to run before any of them.
      ''' </summary>
      Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub delme()

    End Sub
#Region "Input 1 Debug"
    ''' <summary>
    ''' Forced reading for input 1, backed by DebugInfo.SensFrcValHead_1. The getter uses CULng,
    ''' which throws OverflowException if the item holds a negative number. The setter uses CLng,
    ''' which throws for values above Long.MaxValue, and shows the result as plain CStr text rather
    ''' than through ToStringFormatNoSens. Setting it does not call Write; BTN_In1_Forced_Click does
    ''' that afterwards.
    ''' </summary>
    Public Property _In1Forced_Value() As ULong
        Get
            _In1Forced_Value = CULng(GlobalVars.D5072.DebugInfo.SensFrcValHead_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.DebugInfo.SensFrcValHead_1.value = CLng(Value)
            Me.TXT_Forced_In1.Text = CStr(GlobalVars.D5072.DebugInfo.SensFrcValHead_1.value)
        End Set
    End Property
#End Region
#Region "Input 2 Debug"
    ''' <summary>
    ''' Same pattern as the input 1 forced value, backed by SensFrcValHead_2 and shown in
    ''' TXT_Forced_In2; BTN_In2_Forced_Click calls Write(1) after setting it.
    ''' </summary>
    Public Property _In2Forced_Value() As ULong
        Get
            _In2Forced_Value = CULng(GlobalVars.D5072.DebugInfo.SensFrcValHead_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.DebugInfo.SensFrcValHead_2.value = CLng(Value)
            Me.TXT_Forced_In2.Text = CStr(GlobalVars.D5072.DebugInfo.SensFrcValHead_2.value)
        End Set
    End Property
#End Region
#Region "Input 1 Calibration"
    ''' <summary>
    ''' Standard-resistance measured low point for input 1. The setter shows it with
    ''' ToStringFormatNoSens(...,3,0), and the LostFocus handler and BT_In_StoreCalib_Click read it
    ''' back with FromStringFormatNoSens(...,0,3), using the same numbers in swapped positions. Keep
    ''' the two calls paired if the format changes.
    ''' </summary>
    Public Property _IN1_RES_STD_MEAS_LOW() As ULong
        Get
            _IN1_RES_STD_MEAS_LOW = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value = CLng(Value)
            Me.TXT_IN1_RES_STD_MEAS_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value, 3, 0)


        End Set
    End Property
    ''' <summary>
    ''' Expected low point for input 1. No LostFocus handler copies this box back, so an edit
    ''' reaches CalibInfo only when BT_In_StoreCalib_Click rereads it.
    ''' </summary>
    Public Property _IN1_RES_STD_EXP_LOW() As ULong
        Get
            _IN1_RES_STD_EXP_LOW = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value = CLng(Value)
            Me.TXT_IN1_RES_STD_EXP_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value, 3, 0)
        End Set
    End Property
    ''' <summary>
    ''' Measured high point for input 1. TXT_IN1_RES_STD_MEAS_HIGH_LostFocus copies edits back into
    ''' CalibInfo as soon as the box loses focus.
    ''' </summary>
    Public Property _IN1_RES_STD_MEAS_HIGH() As ULong
        Get
            _IN1_RES_STD_MEAS_HIGH = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value = CLng(Value)
            Me.TXT_IN1_RES_STD_MEAS_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value, 3, 0)
        End Set
    End Property
    ''' <summary>
    ''' Expected high point for input 1; like the expected low point, its box is read back only by
    ''' the store button.
    ''' </summary>
    Public Property _IN1_RES_STD_EXP_HIGH() As ULong
        Get
            _IN1_RES_STD_EXP_HIGH = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value = CLng(Value)
            Me.TXT_IN1_RES_STD_EXP_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value, 3, 0)
        End Set
    End Property
#End Region
#Region "Input 2 Calibration"
    ''' <summary>
    ''' Input 2 counterparts of the input 1 standard-resistance properties, with the same (3,0)
    ''' display format and the same CULng/CLng conversions.
    ''' </summary>
    Public Property _IN2_RES_STD_MEAS_LOW() As ULong
        Get
            _IN2_RES_STD_MEAS_LOW = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value = CLng(Value)
            Me.TXT_IN2_RES_STD_MEAS_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value, 3, 0)
        End Set
    End Property
    ''' <summary>
    ''' Expected low point for input 2. BT_In_StoreCalib_Click rereads its box only when
    ''' CommonDll.General.D5000ModelIndex is 4.
    ''' </summary>
    Public Property _IN2_RES_STD_EXP_LOW() As ULong
        Get
            _IN2_RES_STD_EXP_LOW = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value = CLng(Value)
            Me.TXT_IN2_RES_STD_EXP_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value, 3, 0)
        End Set
    End Property
    Public Property _IN2_RES_STD_MEAS_HIGH() As ULong
        Get
            _IN2_RES_STD_MEAS_HIGH = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value = CLng(Value)
            Me.TXT_IN2_RES_STD_MEAS_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value, 3, 0)
        End Set
    End Property
    ''' <summary>
    ''' Expected high point for input 2, reread by the store button under the same D5000ModelIndex =
    ''' 4 condition.
    ''' </summary>
    Public Property _IN2_RES_STD_EXP_HIGH() As ULong
        Get
            _IN2_RES_STD_EXP_HIGH = CULng(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value = CLng(Value)
            Me.TXT_IN2_RES_STD_EXP_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value, 3, 0)
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Copies the edited output 1 measured low point into CalibInfo when the box loses focus. It
    ''' parses with (0,2) to pair with the (2,0) display used by _Out1MeasLow and Initialization. No
    ''' Write is called here. BT_StoreCalib_Click does not reread the measured boxes, so
    ''' CalibInfo.Write there picks up whatever this handler last stored.
    ''' </summary>
    Private Sub TXT_Meas_Low_Out1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Meas_Low_Out1.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value = FromStringFormatNoSens(Me.TXT_Meas_Low_Out1.Text, 0, 2)
    End Sub
    ''' <summary>
    ''' Same focus copy for the output 1 measured high point.
    ''' </summary>
    Private Sub TXT_Meas_High_Out1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Meas_High_Out1.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value = FromStringFormatNoSens(Me.TXT_Meas_High_Out1.Text, 0, 2)
    End Sub
    ''' <summary>
    ''' Output 2 versions of the focus copy. The output store button depends on these handlers for
    ''' the measured values.
    ''' </summary>
    Private Sub TXT_Meas_Low_Out2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Meas_Low_Out2.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value = FromStringFormatNoSens(Me.TXT_Meas_Low_Out2.Text, 0, 2)
    End Sub
    Private Sub TXT_Meas_High_Out2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Meas_High_Out2.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value = FromStringFormatNoSens(Me.TXT_Meas_High_Out2.Text, 0, 2)
    End Sub
    ''' <summary>
    ''' Input measured boxes are parsed with (0,3) to pair with their (3,0) display.
    ''' BT_In_StoreCalib_Click also rereads these boxes, so an edit reaches CalibInfo both here and
    ''' again at store time.
    ''' </summary>
    Private Sub TXT_IN1_RES_STD_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_RES_STD_MEAS_LOW.LostFocus
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_STD_MEAS_LOW.Text, 0, 3)
    End Sub
    Private Sub TXT_IN1_RES_STD_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_RES_STD_MEAS_HIGH.LostFocus
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_STD_MEAS_HIGH.Text, 0, 3)
    End Sub
    ''' <summary>
    ''' For input 2, the focus handlers copy edits whatever D5000ModelIndex holds, while the store
    ''' button rereads these boxes only when it is 4.
    ''' </summary>
    Private Sub TXT_IN2_RES_STD_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_RES_STD_MEAS_LOW.LostFocus
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_STD_MEAS_LOW.Text, 0, 3)
    End Sub
    Private Sub TXT_IN2_RES_STD_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_RES_STD_MEAS_HIGH.LostFocus
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_STD_MEAS_HIGH.Text, 0, 3)
    End Sub

    ''' <summary>
    ''' Maps the check box to 1 or 0 in SensFrcCmdHead_1, then calls Write(1) on that item. The
    ''' Indeterminate state matches neither case, so value keeps its previous content, but Write(1)
    ''' still runs. The assignment comes first so Write(1) runs after the item holds the new state.
    ''' </summary>
    Private Sub CBOX_In1_Switch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_In1_Switch.CheckedChanged
        Select Case Me.CBOX_In1_Switch.CheckState
            Case CheckState.Checked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_1.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_1.value = 0
        End Select
        GlobalVars.D5072.DebugInfo.SensFrcCmdHead_1.Write(1)
    End Sub
    ''' <summary>
    ''' Parses with CULng after trimming. "  42 " gives 42, and "12.5" rounds to even, giving 12.
    ''' Empty, non-numeric or negative text throws before anything is stored. The property updates
    ''' SensFrcValHead_1 and the box, and only then is Write(1) called on that item.
    ''' </summary>
    Private Sub BTN_In1_Forced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_In1_Forced.Click
        Me._In1Forced_Value = CULng(Me.TXT_Forced_In1.Text.Trim)
        GlobalVars.D5072.DebugInfo.SensFrcValHead_1.Write(1)
    End Sub

    ''' <summary>
    ''' Input 2 copy of the input 1 switch handler, driving SensFrcCmdHead_2 with the same
    ''' Indeterminate behaviour.
    ''' </summary>
    Private Sub CBOX_In2_Switch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_In2_Switch.CheckedChanged
        Select Case Me.CBOX_In2_Switch.CheckState
            Case CheckState.Checked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_2.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_2.value = 0
        End Select
        GlobalVars.D5072.DebugInfo.SensFrcCmdHead_2.Write(1)
    End Sub

    ''' <summary>
    ''' Input 2 copy of the forced-value button, with the same CULng parsing rules and the same
    ''' set-then-Write order.
    ''' </summary>
    Private Sub BTN_In2_Forced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_In2_Forced.Click
        Me._In2Forced_Value = CULng(Me.TXT_Forced_In2.Text.Trim)
        GlobalVars.D5072.DebugInfo.SensFrcValHead_2.Write(1)
    End Sub
    ''' <summary>
    ''' Rereads the input calibration boxes into CalibInfo: standard and extended, expected and
    ''' measured, low and high. Input 2 boxes are read only when CommonDll.General.D5000ModelIndex
    ''' is 4. For any other index, the input 2 items keep what they held, and CalibInfo.Write still
    ''' runs.
    ''' </summary>
    Private Sub BT_In_StoreCalib_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_In_StoreCalib.Click
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_STD_EXP_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_STD_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_STD_MEAS_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_STD_MEAS_LOW.Text, 0, 3)

        ' Extended-resistance points have no properties or focus handlers on this panel, so this
        ' button is the only code here that copies their boxes into CalibInfo.
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_EXT_EXP_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_EXT_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_EXT_MEAS_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_1.value = FromStringFormatNoSens(Me.TXT_IN1_RES_EXT_MEAS_LOW.Text, 0, 3)
        If CommonDll.General.D5000ModelIndex = 4 Then
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_STD_EXP_HIGH.Text, 0, 3)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_STD_EXP_LOW.Text, 0, 3)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_STD_MEAS_HIGH.Text, 0, 3)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_STD_MEAS_LOW.Text, 0, 3)

            GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_EXT_EXP_HIGH.Text, 0, 3)
            GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_EXT_EXP_LOW.Text, 0, 3)
            GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_EXT_MEAS_HIGH.Text, 0, 3)
            GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_2.value = FromStringFormatNoSens(Me.TXT_IN2_RES_EXT_MEAS_LOW.Text, 0, 3)
        End If
        ' CalibInfo.Write runs before EepromStore.Write. Unlike the output store button, no
        ' EepromStore.StoreFS call is made here.
        GlobalVars.D5072.CalibInfo.Write()
        GlobalVars.D5072.EepromStore.Write()

    End Sub
    Private Sub BT_FRC_SENS_CH2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        GlobalVars.D5072.ConfigInfo.Ch2_SensFamily.value = 3
        GlobalVars.D5072.ConfigInfo.Ch2_SensCfg.value = 3
        GlobalVars.D5072.ConfigInfo.Ch2_SensType.value = 40
        GlobalVars.D5072.ConfigInfo.Ch2_SensFamily.Write(1)
        GlobalVars.D5072.ConfigInfo.Ch2_SensCfg.Write(1)
        GlobalVars.D5072.ConfigInfo.Ch2_SensType.Write(1)

    End Sub
#Region "Out 1 Calibration"
    ''' <summary>
    ''' Output calibration properties display with the (2,0) format and are parsed back with (0,2).
    ''' Their setters store into CalibInfo and refresh the matching box but never call Write.
    ''' </summary>
    Public Property _Out1MeasLow() As ULong
        Get
            _Out1MeasLow = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value = CLng(Value)
            Me.TXT_Meas_Low_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value, 2, 0)
        End Set
    End Property
    ''' <summary>
    ''' Expected low point for output 1; only BT_StoreCalib_Click reads its box back.
    ''' </summary>
    Public Property _Out1ExpLow() As ULong
        Get
            _Out1ExpLow = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value = CLng(Value)
            Me.TXT_Exp_Low_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value, 2, 0)
        End Set
    End Property
    Public Property _Out1MeasHigh() As ULong
        Get
            _Out1MeasHigh = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value = CLng(Value)
            Me.TXT_Meas_High_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value, 2, 0)
        End Set
    End Property
    ''' <summary>
    ''' Expected high point for output 1, likewise read back only by BT_StoreCalib_Click.
    ''' </summary>
    Public Property _Out1ExpHigh() As ULong
        Get
            _Out1ExpHigh = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value = CLng(Value)
            Me.TXT_Exp_High_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value, 2, 0)
        End Set
    End Property
#End Region
#Region "Out 2 Calibration"
    ''' <summary>
    ''' Output 2 counterparts of the output 1 calibration properties, with the same format and
    ''' conversions.
    ''' </summary>
    Public Property _Out2MeasLow() As ULong
        Get
            _Out2MeasLow = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value = CLng(Value)
            Me.TXT_Meas_Low_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value, 2, 0)
        End Set
    End Property
    Public Property _Out2ExpLow() As ULong
        Get
            _Out2ExpLow = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value = CLng(Value)
            Me.TXT_Exp_Low_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value, 2, 0)
        End Set
    End Property
    Public Property _Out2MeasHigh() As ULong
        Get
            _Out2MeasHigh = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value = CLng(Value)
            Me.TXT_Meas_High_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value, 2, 0)
        End Set
    End Property
    Public Property _Out2ExpHigh() As ULong
        Get
            _Out2ExpHigh = CULng(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value = CLng(Value)
            Me.TXT_Exp_High_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value, 2, 0)
        End Set
    End Property
#End Region
#Region "Out 1 Debug"
    ''' <summary>
    ''' Forced output 1 value, held in ConfigInfo rather than CalibInfo and shown with the (2,0)
    ''' format. BTN_Out1_Forced_Click sets it and then calls Write(1) on Out1_FrcVal.
    ''' </summary>
    Public Property _Out1Forced_Value() As ULong
        Get
            _Out1Forced_Value = CULng(GlobalVars.D5072.ConfigInfo.Out1_FrcVal.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.ConfigInfo.Out1_FrcVal.value = CLng(Value)
            Me.TXT_Forced_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out1_FrcVal.value, 2, 0)
        End Set
    End Property
#End Region
#Region "Out 2 Debug"
    ''' <summary>
    ''' Forced output 2 value, following the same ConfigInfo pattern as output 1, with
    ''' BTN_Out2_Forced_Click doing the Write(1).
    ''' </summary>
    Public Property _Out2Forced_Value() As ULong
        Get
            _Out2Forced_Value = CULng(GlobalVars.D5072.ConfigInfo.Out2_FrcVal.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.ConfigInfo.Out2_FrcVal.value = CLng(Value)
            Me.TXT_Forced_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.ConfigInfo.Out2_FrcVal.value, 2, 0)
        End Set
    End Property
    Public Property _Out1Virtual_Value() As ULong
        Get
            _Out1Virtual_Value = CULng(GlobalVars.D5072.DebugInfo.AOut_OutVal_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.DebugInfo.AOut_OutVal_1.value = CLng(Value)
            Me.TXT_Forced_Out1.Text = CStr(GlobalVars.D5072.DebugInfo.AOut_OutVal_1.value)
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Fills the calibration text boxes from the current CalibInfo values: output, input standard
    ''' and input extended. It uses the same formats as the properties. It only reads: no Write is
    ''' issued, and the forced-value boxes and check boxes are left as they are.
    ''' </summary>
    Friend Sub Initialization()

        Me.TXT_Exp_Low_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value, 2, 0)
        Me.TXT_Meas_Low_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value, 2, 0)
        Me.TXT_Exp_Low_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value, 2, 0)
        Me.TXT_Meas_Low_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value, 2, 0)
        Me.TXT_Exp_High_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value, 2, 0)
        Me.TXT_Meas_High_Out1.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value, 2, 0)
        Me.TXT_Exp_High_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value, 2, 0)
        Me.TXT_Meas_High_Out2.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value, 2, 0)

        ' Input boxes use (3,0) and output boxes use (2,0). Keep each call in step with the
        ' FromStringFormatNoSens call that reads the same box back.
        Me.TXT_IN1_RES_STD_MEAS_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value, 3, 0)
        Me.TXT_IN1_RES_STD_MEAS_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value, 3, 0)
        Me.TXT_IN1_RES_STD_EXP_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value, 3, 0)
        Me.TXT_IN1_RES_STD_EXP_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value, 3, 0)

        Me.TXT_IN2_RES_STD_MEAS_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value, 3, 0)
        Me.TXT_IN2_RES_STD_MEAS_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value, 3, 0)
        Me.TXT_IN2_RES_STD_EXP_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value, 3, 0)
        Me.TXT_IN2_RES_STD_EXP_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value, 3, 0)

        ' The extended-resistance boxes are filled only here, so they show CalibInfo values only
        ' after this method has run.
        Me.TXT_IN1_RES_EXT_MEAS_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_1.value, 3, 0)
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_1.value, 3, 0)
        Me.TXT_IN1_RES_EXT_EXP_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_1.value, 3, 0)
        Me.TXT_IN1_RES_EXT_EXP_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_1.value, 3, 0)

        Me.TXT_IN2_RES_EXT_MEAS_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_2.value, 3, 0)
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_2.value, 3, 0)
        Me.TXT_IN2_RES_EXT_EXP_LOW.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_2.value, 3, 0)
        Me.TXT_IN2_RES_EXT_EXP_HIGH.Text = ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_2.value, 3, 0)
    End Sub
    ''' <summary>
    ''' Same switch pattern as the inputs, but the command lives in ConfigInfo.Out1_FrcCmd.
    ''' Indeterminate again leaves value unchanged while Write(1) still runs.
    ''' </summary>
    Private Sub CBOX_Out1_Switch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_Out1_Switch.CheckedChanged
        Select Case Me.CBOX_Out1_Switch.CheckState
            Case CheckState.Checked
                GlobalVars.D5072.ConfigInfo.Out1_FrcCmd.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.ConfigInfo.Out1_FrcCmd.value = 0
        End Select
        GlobalVars.D5072.ConfigInfo.Out1_FrcCmd.Write(1)
    End Sub

    ''' <summary>
    ''' Output 2 copy of the output 1 switch handler, driving ConfigInfo.Out2_FrcCmd.
    ''' </summary>
    Private Sub CBOX_Out2_Switch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_Out2_Switch.CheckedChanged
        Select Case Me.CBOX_Out2_Switch.CheckState
            Case CheckState.Checked
                GlobalVars.D5072.ConfigInfo.Out2_FrcCmd.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.ConfigInfo.Out2_FrcCmd.value = 0
        End Select
        GlobalVars.D5072.ConfigInfo.Out2_FrcCmd.Write(1)
    End Sub

    ''' <summary>
    ''' Rereads only the expected output points, because the measured ones are copied into CalibInfo
    ''' by the LostFocus handlers. It then calls CalibInfo.Write, EepromStore.StoreFS and
    ''' EepromStore.Write, in that order.
    ''' </summary>
    Private Sub BT_StoreCalib_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_Out_StoreCalib.Click
        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value = FromStringFormatNoSens(Me.TXT_Exp_Low_Out1.Text, 0, 2)
        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value = FromStringFormatNoSens(Me.TXT_Exp_High_Out1.Text, 0, 2)
        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value = FromStringFormatNoSens(Me.TXT_Exp_Low_Out2.Text, 0, 2)
        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value = FromStringFormatNoSens(Me.TXT_Exp_High_Out2.Text, 0, 2)
        GlobalVars.D5072.CalibInfo.Write()
        GlobalVars.D5072.EepromStore.StoreFS()
        GlobalVars.D5072.EepromStore.Write()
    End Sub

    ''' <summary>
    ''' Parses the box with (0,2) and assigns through the property. The property stores the result
    ''' into Out1_FrcVal via CLng and redisplays it with (2,0). Write(1) follows, so the item
    ''' already holds the parsed value when it is written.
    ''' </summary>
    Private Sub BTN_Out1_Forced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_Out1_Forced.Click
        _Out1Forced_Value = FromStringFormatNoSens(Me.TXT_Forced_Out1.Text, 0, 2)
        GlobalVars.D5072.ConfigInfo.Out1_FrcVal.Write(1)
    End Sub

    ''' <summary>
    ''' Output 2 copy of the forced-value button, using Out2_FrcVal.
    ''' </summary>
    Private Sub BTN_Out2_Forced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_Out2_Forced.Click
        _Out2Forced_Value = FromStringFormatNoSens(Me.TXT_Forced_Out2.Text, 0, 2)
        GlobalVars.D5072.ConfigInfo.Out2_FrcVal.Write(1)
    End Sub

    ''' <summary>
    ''' Sets the channel 2 damping factor to 0 and writes that single item with Write(1).
    ''' </summary>
    Private Sub BTN_DAMPCH2_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_DAMPCH2_0.Click
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.Write(1)
    End Sub

    ''' <summary>
    ''' Writes a channel 2 damping factor of 5, in the same set-then-Write order.
    ''' </summary>
    Private Sub BTN_DAMPCH2_10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_DAMPCH2_10.Click
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.value = 5
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.Write(1)
    End Sub

    ''' <summary>
    ''' Button2 writes 0 to the channel 1 damping factor, mirroring BTN_DAMPCH2_0 for channel 1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.Write(1)
    End Sub

    ''' <summary>
    ''' Button1 writes 5 to the channel 1 damping factor, as BTN_DAMPCH2_10 does for channel 2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.value = 5
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.Write(1)
    End Sub

End Class
