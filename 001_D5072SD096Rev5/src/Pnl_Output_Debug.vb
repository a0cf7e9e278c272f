' Backs a debug panel that edits calibration, forcing, damping and sensor settings held in
' register objects under D5072 (CalibInfo, ConfigInfo and DebugInfo). Each register keeps a value
' in memory that text boxes, properties and handlers change. Nothing goes out until a handler
' calls that register's Write or a block's Write. Values pass from register to box through
' GlobalVars.ToStringFormatNoSens with 3, 0 and back through FromStringFormatNoSens with 0, 3. The
' two initialization methods refill the calibration boxes from the current register values, and
' the store buttons collect box contents into CalibInfo before writing it and then EepromStore.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports System.Windows.Forms
Imports System.IO.Ports
Imports CommonDll


Public Class Pnl_Output_Debug

    ''' <summary>
    ''' Getter and setter both go straight to the register value. The setter also reformats
    ''' TXT_Meas_Low_Out1 from the register, so the box shows what was stored. The setter writes
    ''' nothing out, so a caller must still call Write on the register. The other output calibration
    ''' properties below follow the same shape, each with its own register and box.
    ''' </summary>
    Public Property _Out1MeasLow() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Measured_Low_1.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Measured_Low_1.value = value
            TXT_Meas_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_Low_1.value, 3, 0)
        End Set
    End Property

    Public Property _Out1ExpLow() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Expected_Low_1.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Expected_Low_1.value = value
            TXT_Exp_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_Low_1.value, 3, 0)
        End Set
    End Property


    Public Property _Out2MeasLow() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Measured_Low_2.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Measured_Low_2.value = value
            TXT_Meas_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _Out2ExpLow() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Expected_Low_2.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Expected_Low_2.value = value
            TXT_Exp_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _Out1MeasHigh() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Measured_High_1.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Measured_High_1.value = value
            TXT_Meas_high_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_High_1.value, 3, 0)
        End Set
    End Property

    Public Property _Out1ExpHigh() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Expected_High_1.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Expected_High_1.value = value
            TXT_Exp_High_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_High_1.value, 3, 0)
        End Set
    End Property

    Public Property _Out2MeasHigh() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Measured_High_2.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Measured_High_2.value = value
            TXT_Meas_high_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_High_2.value, 3, 0)
        End Set
    End Property

    Public Property _Out2ExpHigh() As Long
        Get
            Return D5072.CalibInfo.Out_Calib_Expected_High_2.value
        End Get
        Set(ByVal value As Long)
            D5072.CalibInfo.Out_Calib_Expected_High_2.value = value
            TXT_Exp_High_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_High_2.value, 3, 0)
        End Set
    End Property

    ''' <summary>
    ''' Forced value for output 1 lives in ConfigInfo, not CalibInfo. BTN_Out1_Forced_Click sets it
    ''' through this property, so the box is rewritten in ToStringFormatNoSens form before
    ''' Out1_FrcVal.Write sends it.
    ''' </summary>
    Public Property _Out1Forced_Value() As Long
        Get
            Return D5072.ConfigInfo.Out1_FrcVal.value
        End Get
        Set(ByVal value As Long)
            D5072.ConfigInfo.Out1_FrcVal.value = value
            TXT_Forced_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.ConfigInfo.Out1_FrcVal.value, 3, 0)
        End Set
    End Property

    Public Property _Out2Forced_Value() As Long
        Get
            Return D5072.ConfigInfo.Out2_FrcVal.value
        End Get
        Set(ByVal value As Long)
            D5072.ConfigInfo.Out2_FrcVal.value = value
            TXT_Forced_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.ConfigInfo.Out2_FrcVal.value, 3, 0)
        End Set
    End Property

    ''' <summary>
    ''' Unlike its neighbours, this setter puts the register value into the box by implicit
    ''' conversion to text, without ToStringFormatNoSens. For a value of 1500 the box therefore
    ''' reads "1500" rather than the formatted form the other boxes use.
    ''' </summary>
    Public Property _Out1Virtual_Value() As Long
        Get
            Return D5072.DebugInfo.AOut_OutVal_1.value
        End Get
        Set(ByVal value As Long)
            D5072.DebugInfo.AOut_OutVal_1.value = value
            TXT__VirtualOut1.Text = D5072.DebugInfo.AOut_OutVal_1.value
        End Set
    End Property

    ''' <summary>
    ''' Signed, as the register is: a forced input below zero [mV] is a value like any other.
    ''' </summary>
    Public Property _In1Forced_Value() As Long
        Get
            Return CType(D5072.DebugInfo.SensFrcValHead_1.value, Long)
        End Get
        Set(ByVal value As Long)
            D5072.DebugInfo.SensFrcValHead_1.value = value
            TXT_Forced_In1.Text = GlobalVars.ToStringFormatNoSens(D5072.DebugInfo.SensFrcValHead_1.value, 3, 0)
        End Set
    End Property


    ''' <summary>
    ''' Input 2 mirror of _In1Forced_Value, backed by SensFrcValHead_2 in DebugInfo.
    ''' </summary>
    Public Property _In2Forced_Value() As Long
        Get
            Return CType(D5072.DebugInfo.SensFrcValHead_2.value, Long)
        End Get
        Set(ByVal value As Long)
            D5072.DebugInfo.SensFrcValHead_2.value = value
            TXT_Forced_In2.Text = GlobalVars.ToStringFormatNoSens(D5072.DebugInfo.SensFrcValHead_2.value, 3, 0)
        End Set
    End Property

    ''' <summary>
    ''' The VLT_Std input calibration points are exposed as ULong, while the output ones are Long.
    ''' The getter converts the register value with CType, and the setter hands the ULong back to
    ''' the register and refreshes TXT_IN1_VLT_STD_MEAS_LOW. The remaining seven _IN*_VLT_STD_*
    ''' properties repeat this pattern for their own register and box.
    ''' </summary>
    Public Property _IN1_VLT_STD_MEAS_LOW() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value = value
            TXT_IN1_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_VLT_STD_EXP_LOW() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value = value
            TXT_IN1_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value, 3, 0)
        End Set
    End Property


    Public Property _IN1_VLT_STD_MEAS_HIGH() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value = value
            TXT_IN1_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_VLT_STD_EXP_HIGH() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value = value
            TXT_IN1_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_VLT_STD_MEAS_LOW() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value = value
            TXT_IN2_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_VLT_STD_EXP_LOW() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value = value
            TXT_IN2_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_VLT_STD_MEAS_HIGH() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value = value
            TXT_IN2_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_VLT_STD_EXP_HIGH() As ULong
        Get
            Return CType(D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value, ULong)
        End Get
        Set(ByVal value As ULong)
            D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value = value
            TXT_IN2_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value, 3, 0)
        End Set
    End Property

    ''' <summary>
    ''' Fills the eight output calibration boxes (expected and measured, low and high, for both
    ''' outputs) from CalibInfo. It assigns Text directly rather than going through the properties,
    ''' so it writes nothing out. The forced and virtual value boxes are not filled here.
    ''' </summary>
    Friend Sub Output_params_Initialization()

        TXT_Exp_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_Low_1.value, 3, 0)
        TXT_Exp_High_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_High_1.value, 3, 0)
        TXT_Meas_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_Low_1.value, 3, 0)
        TXT_Meas_high_Out1.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_High_1.value, 3, 0)

        TXT_Exp_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_Low_2.value, 3, 0)
        TXT_Exp_High_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Expected_High_2.value, 3, 0)
        TXT_Meas_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_Low_2.value, 3, 0)
        TXT_Meas_high_Out2.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.Out_Calib_Measured_High_2.value, 3, 0)

    End Sub

    ''' <summary>
    ''' Copies an edited measured value back into the register when the box loses focus. Only the
    ''' in-memory value changes. The value reaches the device when BT_Out_StoreCalib_Click calls
    ''' CalibInfo.Write, and that handler does not reread this box. The expected-value boxes have no
    ''' such handler and are read only at store time.
    ''' </summary>
    Private Sub TXT_Meas_Low_Out1_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_Low_Out1.LostFocus

        D5072.CalibInfo.Out_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_Low_Out1.Text, 0, 3)
    End Sub


    Private Sub TXT_Meas_high_Out1_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_high_Out1.LostFocus

        D5072.CalibInfo.Out_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_high_Out1.Text, 0, 3)
    End Sub


    ''' <summary>
    ''' Output 2 counterparts of the two handlers above follow the same rule: they change memory
    ''' only, until the store button writes CalibInfo.
    ''' </summary>
    Private Sub TXT_Meas_Low_Out2_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_Low_Out2.LostFocus

        D5072.CalibInfo.Out_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_Low_Out2.Text, 0, 3)
    End Sub

    Private Sub TXT_Meas_high_Out2_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_high_Out2.LostFocus

        D5072.CalibInfo.Out_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_high_Out2.Text, 0, 3)
    End Sub

    ''' <summary>
    ''' Turns forcing of output 1 on or off: Checked stores 1 and Unchecked stores 0. An
    ''' Indeterminate state matches neither case and leaves the previous value in Out1_FrcCmd. The
    ''' Write below still runs in that case, so an earlier 1 is sent again unchanged.
    ''' </summary>
    Private Sub CBOX_Out1_Switch_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_Out1_Switch.CheckedChanged

        Select Case (CBOX_Out1_Switch.CheckState)
            Case CheckState.Checked
                D5072.ConfigInfo.Out1_FrcCmd.value = 1
            Case CheckState.Unchecked
                D5072.ConfigInfo.Out1_FrcCmd.value = 0
        End Select
        ' Written on every change, so forcing follows the check box at once instead of waiting for
        ' a store button.
        D5072.ConfigInfo.Out1_FrcCmd.Write(1)
    End Sub

    ''' <summary>
    ''' Output 2 copy of the handler above, using Out2_FrcCmd and the same Indeterminate behaviour.
    ''' </summary>
    Private Sub CBOX_Out2_Switch_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_Out2_Switch.CheckedChanged

        Select Case (CBOX_Out2_Switch.CheckState)
            Case CheckState.Checked
                D5072.ConfigInfo.Out2_FrcCmd.value = 1
            Case CheckState.Unchecked
                D5072.ConfigInfo.Out2_FrcCmd.value = 0
        End Select
        D5072.ConfigInfo.Out2_FrcCmd.Write(1)

    End Sub

    ''' <summary>
    ''' Parses the typed forced value and assigns it through _Out1Forced_Value, so the box is
    ''' rewritten in display form, then writes Out1_FrcVal. The value is sent whether or not
    ''' CBOX_Out1_Switch has forcing on, because the command and value registers are written
    ''' independently.
    ''' </summary>
    Private Sub BTN_Out1_Forced_Click(sender As Object, e As EventArgs) Handles BTN_Out1_Forced.Click

        _Out1Forced_Value = GlobalVars.FromStringFormatNoSens(TXT_Forced_Out1.Text, 0, 3)
        D5072.ConfigInfo.Out1_FrcVal.Write(1)
    End Sub

    ''' <summary>
    ''' Output 2 copy, using TXT_Forced_Out2 and Out2_FrcVal.
    ''' </summary>
    Private Sub BTN_Out2_Forced_Click(sender As Object, e As EventArgs) Handles BTN_Out2_Forced.Click

        _Out2Forced_Value = GlobalVars.FromStringFormatNoSens(TXT_Forced_Out2.Text, 0, 3)
        D5072.ConfigInfo.Out2_FrcVal.Write(1)
    End Sub


    ''' <summary>
    ''' Saves output calibration. The four expected points are reparsed from their boxes here, while
    ''' the four measured points are taken as the LostFocus handlers left them. CalibInfo.Write is
    ''' then called, followed by EepromStore.StoreFS and EepromStore.Write in that order. The input
    ''' store handler has no StoreFS call, so the two store paths differ in that step.
    ''' </summary>
    Private Sub BT_Out_StoreCalib_Click(sender As Object, e As EventArgs) Handles BT_Out_StoreCalib.Click

        D5072.CalibInfo.Out_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_Low_Out1.Text, 0, 3)
        D5072.CalibInfo.Out_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_High_Out1.Text, 0, 3)

        D5072.CalibInfo.Out_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_Low_Out2.Text, 0, 3)
        D5072.CalibInfo.Out_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_High_Out2.Text, 0, 3)

        D5072.CalibInfo.Write()
        D5072.EepromStore.StoreFS()
        D5072.EepromStore.Write()

    End Sub

    ''' <summary>
    ''' Fills all sixteen input calibration boxes (VLT_Std and VLT_Ext, for both inputs) from
    ''' CalibInfo. The input 2 boxes are filled whatever General.D5000ModelIndex is, although the
    ''' store handler reads them back only when that index is 4.
    ''' </summary>
    Friend Sub Input_params_Initialization()

        TXT_IN1_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value, 3, 0)
        TXT_IN1_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value, 3, 0)
        TXT_IN1_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value, 3, 0)
        TXT_IN1_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value, 3, 0)

        ' The VLT_Ext boxes have no LostFocus handlers, so their edits reach CalibInfo only
        ' through BT_InStoreCalib_Click.
        TXT_IN1_VLT_EXT_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_1.value, 3, 0)
        TXT_IN1_VLT_EXT_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Measured_High_1.value, 3, 0)
        TXT_IN1_VLT_EXT_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_1.value, 3, 0)
        TXT_IN1_VLT_EXT_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Expected_High_1.value, 3, 0)


        TXT_IN2_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value, 3, 0)
        TXT_IN2_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value, 3, 0)
        TXT_IN2_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value, 3, 0)
        TXT_IN2_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value, 3, 0)

        TXT_IN2_VLT_EXT_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_2.value, 3, 0)
        TXT_IN2_VLT_EXT_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Measured_High_2.value, 3, 0)
        TXT_IN2_VLT_EXT_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_2.value, 3, 0)
        TXT_IN2_VLT_EXT_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(D5072.CalibInfo.VLT_Ext_Calib_Expected_High_2.value, 3, 0)

    End Sub

    ''' <summary>
    ''' Keeps VLT_Std_Calib_Measured_Low_1 in step with its box as soon as focus leaves. The input
    ''' store handler reparses the same box anyway. Only the four VLT_Std measured boxes have
    ''' handlers like this one.
    ''' </summary>
    Private Sub TXT_IN1_VLT_STD_MEAS_LOW_LostFocus(sender As Object, e As EventArgs) Handles TXT_IN1_VLT_STD_MEAS_LOW.LostFocus

        D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_LOW.Text, 0, 3)
    End Sub


    Private Sub TXT_IN1_VLT_STD_MEAS_HIGH_LostFocus(sender As Object, e As EventArgs) Handles TXT_IN1_VLT_STD_MEAS_HIGH.LostFocus

        D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_HIGH.Text, 0, 3)
    End Sub

    ''' <summary>
    ''' The input 2 handlers change the register even when General.D5000ModelIndex is not 4. In that
    ''' case the store handler skips input 2, but these in-memory values are still changed when
    ''' CalibInfo.Write runs.
    ''' </summary>
    Private Sub TXT_IN2_VLT_STD_MEAS_LOW_LostFocus(sender As Object, e As EventArgs) Handles TXT_IN2_VLT_STD_MEAS_LOW.LostFocus

        D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_LOW.Text, 0, 3)
    End Sub


    Private Sub TXT_IN2_VLT_STD_MEAS_HIGH_LostFocus(sender As Object, e As EventArgs) Handles TXT_IN2_VLT_STD_MEAS_HIGH.LostFocus

        D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_HIGH.Text, 0, 3)
    End Sub

    ''' <summary>
    ''' Switches forcing of input 1 through DebugInfo.SensFrcCmdHead_1. It follows the same rule as
    ''' the output switches, including an Indeterminate state that resends the old value.
    ''' </summary>
    Private Sub CBOX_In1_Switch_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_In1_Switch.CheckedChanged
        Select Case (CBOX_In1_Switch.CheckState)
            Case CheckState.Checked
                D5072.DebugInfo.SensFrcCmdHead_1.value = 1
            Case CheckState.Unchecked
                D5072.DebugInfo.SensFrcCmdHead_1.value = 0
        End Select

        D5072.DebugInfo.SensFrcCmdHead_1.Write(1)
    End Sub


    ''' <summary>
    ''' The value typed [mV], negative ones included, is stored and then written.
    ''' </summary>
    Private Sub BTN_In1_Forced_Click(sender As Object, e As EventArgs) Handles BTN_In1_Forced.Click
        _In1Forced_Value = GlobalVars.FromStringFormatNoSens(TXT_Forced_In1.Text, 0, 3)
        D5072.DebugInfo.SensFrcValHead_1.Write(1)
    End Sub


    ''' <summary>
    ''' Input 2 copy of the input 1 switch, using SensFrcCmdHead_2.
    ''' </summary>
    Private Sub CBOX_In2_Switch_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_In2_Switch.CheckedChanged
        Select Case (CBOX_In2_Switch.CheckState)
            Case CheckState.Checked
                D5072.DebugInfo.SensFrcCmdHead_2.value = 1
            Case CheckState.Unchecked
                D5072.DebugInfo.SensFrcCmdHead_2.value = 0
        End Select
        D5072.DebugInfo.SensFrcCmdHead_2.Write(1)
    End Sub

    ''' <summary>
    ''' Same as input 1, with SensFrcValHead_2.
    ''' </summary>
    Private Sub BTN_In2_Forced_Click(sender As Object, e As EventArgs) Handles BTN_In2_Forced.Click
        _In2Forced_Value = GlobalVars.FromStringFormatNoSens(TXT_Forced_In2.Text, 0, 3)
        D5072.DebugInfo.SensFrcValHead_2.Write(1)
    End Sub

    ''' <summary>
    ''' Wired to no button: the output store button runs BT_Out_StoreCalib_Click alone, so it leaves
    ''' the input calibration as it is. BT_InStoreCalib_Click below has the same body and is wired
    ''' to BT_InStoreCalib.
    ''' </summary>
    Private Sub BT_StoreCalib_Click(sender As Object, e As EventArgs)

        D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_EXP_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_EXP_HIGH.Text, 0, 3)
        D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_HIGH.Text, 0, 3)

        D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_EXP_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Ext_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_EXP_HIGH.Text, 0, 3)
        D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_MEAS_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Ext_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_MEAS_HIGH.Text, 0, 3)

        If General.D5000ModelIndex = 4 Then

            D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_EXP_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_EXP_HIGH.Text, 0, 3)
            D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_HIGH.Text, 0, 3)

            D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_EXP_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Ext_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_EXP_HIGH.Text, 0, 3)
            D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_MEAS_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Ext_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_MEAS_HIGH.Text, 0, 3)

        End If

        D5072.CalibInfo.Write()
        D5072.EepromStore.Write()
    End Sub

    ''' <summary>
    ''' Damping buttons store a fixed factor and write it at once: the _0 buttons store 0 and the
    ''' _10 buttons store 3, on the Ch1 or Ch2 register as named. Nothing else in ConfigInfo
    ''' changes.
    ''' </summary>
    Private Sub BTN_DAMPCH1_0_Click(sender As Object, e As EventArgs) Handles BTN_DAMPCH1_0.Click
        D5072.ConfigInfo.Ch1_DampFactor.value = 0
        D5072.ConfigInfo.Ch1_DampFactor.Write(1)
    End Sub

    Private Sub BTN_DAMPCH1_10_Click(sender As Object, e As EventArgs) Handles BTN_DAMPCH1_10.Click
        D5072.ConfigInfo.Ch1_DampFactor.value = 3
        D5072.ConfigInfo.Ch1_DampFactor.Write(1)
    End Sub
    Private Sub BTN_DAMPCH2_0_Click(sender As Object, e As EventArgs) Handles BTN_DAMPCH2_0.Click
        D5072.ConfigInfo.Ch2_DampFactor.value = 0
        D5072.ConfigInfo.Ch2_DampFactor.Write(1)
    End Sub

    Private Sub BTN_DAMPCH2_10_Click(sender As Object, e As EventArgs) Handles BTN_DAMPCH2_10.Click
        D5072.ConfigInfo.Ch2_DampFactor.value = 3
        D5072.ConfigInfo.Ch2_DampFactor.Write(1)
    End Sub

    ''' <summary>
    ''' Sets channel 1 to sensor family 2, configuration 0 and type 39, then writes the three
    ''' registers one by one, family first. BTN_STD_CH1 differs only in storing type 38. The channel
    ''' 2 buttons repeat both on the Ch2 registers.
    ''' </summary>
    Private Sub BTN_EXT_CH1_Click(sender As Object, e As EventArgs) Handles BTN_EXT_CH1.Click
        D5072.ConfigInfo.Ch1_SensFamily.value = 2
        D5072.ConfigInfo.Ch1_SensCfg.value = 0
        D5072.ConfigInfo.Ch1_SensType.value = 39

        D5072.ConfigInfo.Ch1_SensFamily.Write(1)
        D5072.ConfigInfo.Ch1_SensCfg.Write(1)
        D5072.ConfigInfo.Ch1_SensType.Write(1)
    End Sub

    Private Sub BTN_STD_CH1_Click(sender As Object, e As EventArgs) Handles BTN_STD_CH1.Click
        D5072.ConfigInfo.Ch1_SensFamily.value = 2
        D5072.ConfigInfo.Ch1_SensCfg.value = 0
        D5072.ConfigInfo.Ch1_SensType.value = 38

        D5072.ConfigInfo.Ch1_SensFamily.Write(1)
        D5072.ConfigInfo.Ch1_SensCfg.Write(1)
        D5072.ConfigInfo.Ch1_SensType.Write(1)
    End Sub

    Private Sub BTN_EXT_CH2_Click(sender As Object, e As EventArgs) Handles BTN_EXT_CH2.Click
        D5072.ConfigInfo.Ch2_SensFamily.value = 2
        D5072.ConfigInfo.Ch2_SensCfg.value = 0
        D5072.ConfigInfo.Ch2_SensType.value = 39

        D5072.ConfigInfo.Ch2_SensFamily.Write(1)
        D5072.ConfigInfo.Ch2_SensCfg.Write(1)
        D5072.ConfigInfo.Ch2_SensType.Write(1)
    End Sub

    Private Sub BTN_STD_CH2_Click(sender As Object, e As EventArgs) Handles BTN_STD_CH2.Click
        D5072.ConfigInfo.Ch2_SensFamily.value = 2
        D5072.ConfigInfo.Ch2_SensCfg.value = 0
        D5072.ConfigInfo.Ch2_SensType.value = 38

        D5072.ConfigInfo.Ch2_SensFamily.Write(1)
        D5072.ConfigInfo.Ch2_SensCfg.Write(1)
        D5072.ConfigInfo.Ch2_SensType.Write(1)
    End Sub

    ''' <summary>
    ''' Saves input calibration. It reparses all eight input 1 points (VLT_Std and VLT_Ext, expected
    ''' and measured, low and high) from their boxes, and the eight input 2 points only when
    ''' General.D5000ModelIndex is 4. For any other index, the input 2 registers keep their present
    ''' values, which the LostFocus handlers may still have changed. It then calls CalibInfo.Write
    ''' and EepromStore.Write, with no StoreFS call in between.
    ''' </summary>
    Private Sub BT_InStoreCalib_Click(sender As Object, e As EventArgs) Handles BT_InStoreCalib.Click

        D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_EXP_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_EXP_HIGH.Text, 0, 3)
        D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_HIGH.Text, 0, 3)

        D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_EXP_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Ext_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_EXP_HIGH.Text, 0, 3)
        D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_MEAS_LOW.Text, 0, 3)
        D5072.CalibInfo.VLT_Ext_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_MEAS_HIGH.Text, 0, 3)

        ' Index 4 is the only model value for which input 2 is read from the panel. With index 3,
        ' for example, every input 2 box is ignored here.
        If General.D5000ModelIndex = 4 Then

            D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_EXP_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_EXP_HIGH.Text, 0, 3)
            D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_HIGH.Text, 0, 3)

            D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_EXP_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Ext_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_EXP_HIGH.Text, 0, 3)
            D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_MEAS_LOW.Text, 0, 3)
            D5072.CalibInfo.VLT_Ext_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_MEAS_HIGH.Text, 0, 3)

        End If

        ' Measured points are reparsed in this handler, unlike in the output store. The saved
        ' values therefore do not depend on the LostFocus handlers having run.
        D5072.CalibInfo.Write()
        D5072.EepromStore.Write()
    End Sub
End Class
