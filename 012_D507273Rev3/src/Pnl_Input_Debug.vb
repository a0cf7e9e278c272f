Imports System.Math

Public Class Pnl_Input_Debug

    Public Sub delme()

    End Sub


    ''' <summary>
    ''' The getter reads the shared SensFrcValHead_1 entry directly. The setter stores the value and
    ''' copies it into TXT_Forced_In1 as plain text, not through ToStringFormatNoSens like the
    ''' calibration boxes, so the box shows the bare integer. Setting the property only changes
    ''' memory; BTN_In1_Forced_Click calls Write(1) afterwards.
    ''' </summary>
    Public Property _In1Forced_Value() As ULong
        Get
            Return (GlobalVars.D5072.DebugInfo.SensFrcValHead_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.DebugInfo.SensFrcValHead_1.value = Value
            TXT_Forced_In1.Text = GlobalVars.D5072.DebugInfo.SensFrcValHead_1.value
        End Set
    End Property
    ''' <summary>
    ''' Head 2 counterpart of _In1Forced_Value, tied to SensFrcValHead_2 and TXT_Forced_In2, with
    ''' the same memory-only setter.
    ''' </summary>
    Public Property _In2Forced_Value() As ULong
        Get
            Return (GlobalVars.D5072.DebugInfo.SensFrcValHead_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.DebugInfo.SensFrcValHead_2.value = Value
            TXT_Forced_In2.Text = GlobalVars.D5072.DebugInfo.SensFrcValHead_2.value
        End Set
    End Property

    ' ********************************************************************************************************************
    ' Standard voltage calib 
    ' Calib Channel __1:
    Public Property _IN1_VLT_STD_MEAS_LOW() As ULong
        Get
            ' Calibration properties return the in-memory .value of their CalibInfo entry. The
            ' getter does no parsing, so it returns what was last assigned, not what the text box
            ' currently shows.
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value = Value
            ' Every calibration setter formats with ToStringFormatNoSens(value, 3, 0), the same
            ' call Initialization uses, so a value set here displays the same as one loaded at
            ' start. The reverse parse in the LostFocus handlers and in the store button is
            ' FromStringFormatNoSens(text, 0, 3), with the two numeric arguments in swapped order.
            TXT_IN1_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_VLT_STD_EXP_LOW() As ULong
        Get
            ' An expected-value property updates its box when set. Text typed into an expected box
            ' does not come back through this property; it is read only when BT_StoreCalib is
            ' clicked.
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value = Value
            TXT_IN1_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_VLT_STD_MEAS_HIGH() As ULong
        Get
            ' The high measured point follows the same pattern as the low one. Its box is also
            ' parsed back on LostFocus.
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value = Value
            TXT_IN1_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_VLT_STD_EXP_HIGH() As ULong
        Get
            ' The expected high value, like the expected low one, reaches Write only through
            ' BT_StoreCalib.
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value = Value
            TXT_IN1_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value, 3, 0)
        End Set
    End Property

    'Calib Channel __2:
    Public Property _IN2_VLT_STD_MEAS_LOW() As ULong
        Get
            ' Channel 2 properties mirror channel 1 field for field, differing only in the _2
            ' suffix of the CalibInfo entry and the IN2 text box.
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value = Value
            TXT_IN2_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_VLT_STD_EXP_LOW() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value = Value
            TXT_IN2_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_VLT_STD_MEAS_HIGH() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            ' Any change made to the channel 1 pattern has to be repeated here, because nothing
            ' shares code between the channels.
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value = Value
            TXT_IN2_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_VLT_STD_EXP_HIGH() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value = Value
            TXT_IN2_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value, 3, 0)
        End Set
    End Property


    ' ********************************************************************************************************************
    ' Standard resistance calib 
    ' Calib Channel __1:
    Public Property _IN1_RES_STD_MEAS_LOW() As ULong
        Get
            ' Only the standard (Std) voltage and resistance points have properties. The extended
            ' (Ext) points are reached only through Initialization, their LostFocus handlers and
            ' the store button.
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value = Value
            TXT_IN1_RES_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_RES_STD_EXP_LOW() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value = Value
            TXT_IN1_RES_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_RES_STD_MEAS_HIGH() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            ' Setting this property does not call Write; a caller who needs the value sent must
            ' still use BT_StoreCalib or call Write itself.
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value = Value
            TXT_IN1_RES_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value, 3, 0)
        End Set
    End Property

    Public Property _IN1_RES_STD_EXP_HIGH() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value = Value
            TXT_IN1_RES_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value, 3, 0)
        End Set
    End Property

    'Calib Channel __2:
    Public Property _IN2_RES_STD_MEAS_LOW() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            ' The channel 2 resistance block follows the channel 1 resistance block with _2
            ' entries and IN2 boxes.
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value = Value
            TXT_IN2_RES_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_RES_STD_EXP_LOW() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value = Value
            TXT_IN2_RES_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_RES_STD_MEAS_HIGH() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value = Value
            TXT_IN2_RES_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value, 3, 0)
        End Set
    End Property

    Public Property _IN2_RES_STD_EXP_HIGH() As ULong
        Get
            Return (GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value)
        End Get
        Set(ByVal Value As ULong)
            GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value = Value
            TXT_IN2_RES_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value, 3, 0)
        End Set
    End Property


    ' ********************************************************************************************************************
    Friend Sub Initialization()
        ' ********************************************************************************************************************
        ' Channel __1:
        TXT_IN1_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value, 3, 0)
        ' Initialization fills all 32 calibration boxes, built from 2 channels ×
        ' voltage/resistance × standard/extended × measured/expected × low/high. It only reads
        ' .value fields and calls no Read or Write, so it shows whatever CalibInfo holds when it
        ' runs. The forced-value and damping boxes are not filled here.
        TXT_IN1_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value, 3, 0)
        TXT_IN1_VLT_EXT_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_1.value, 3, 0)
        TXT_IN1_VLT_EXT_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_High_1.value, 3, 0)

        ' The expected values for channel 1 voltage are filled in the same low/high,
        ' standard/extended order as the measured block above.
        TXT_IN1_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value, 3, 0)
        TXT_IN1_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value, 3, 0)
        TXT_IN1_VLT_EXT_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_1.value, 3, 0)
        TXT_IN1_VLT_EXT_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_High_1.value, 3, 0)

        ' Resistance boxes use the same (3, 0) formatting as voltage, so both kinds display with
        ' one rule.
        TXT_IN1_RES_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value, 3, 0)
        TXT_IN1_RES_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value, 3, 0)
        TXT_IN1_RES_EXT_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_1.value, 3, 0)
        TXT_IN1_RES_EXT_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_1.value, 3, 0)

        TXT_IN1_RES_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value, 3, 0)
        TXT_IN1_RES_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value, 3, 0)
        TXT_IN1_RES_EXT_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_1.value, 3, 0)
        TXT_IN1_RES_EXT_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_1.value, 3, 0)

        ' ********************************************************************************************************************
        ' Channel __2:
        TXT_IN2_VLT_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value, 3, 0)
        ' The channel 2 block repeats the channel 1 sequence. Adding a box on one channel means
        ' adding its line here too.
        TXT_IN2_VLT_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value, 3, 0)
        TXT_IN2_VLT_EXT_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_2.value, 3, 0)
        TXT_IN2_VLT_EXT_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_High_2.value, 3, 0)

        TXT_IN2_VLT_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value, 3, 0)
        TXT_IN2_VLT_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value, 3, 0)
        TXT_IN2_VLT_EXT_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_2.value, 3, 0)
        TXT_IN2_VLT_EXT_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_High_2.value, 3, 0)

        TXT_IN2_RES_STD_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value, 3, 0)
        TXT_IN2_RES_STD_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value, 3, 0)
        TXT_IN2_RES_EXT_MEAS_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_2.value, 3, 0)
        TXT_IN2_RES_EXT_MEAS_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_2.value, 3, 0)

        TXT_IN2_RES_STD_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value, 3, 0)
        TXT_IN2_RES_STD_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value, 3, 0)
        TXT_IN2_RES_EXT_EXP_LOW.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_2.value, 3, 0)
        TXT_IN2_RES_EXT_EXP_HIGH.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_2.value, 3, 0)

    End Sub

    ' ********************************************************************************************************************
    ' Channel __1:
    ' ********************************************************************************************************************
    ' ********************************************************************************************************************
    ' Standard voltage calib 
    Private Sub TXT_IN1_VLT_STD_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_VLT_STD_MEAS_LOW.LostFocus
        ' A measured box commits on LostFocus. The text is parsed and stored in memory only, with
        ' no Write, so it reaches the target when BT_StoreCalib calls CalibInfo.Write(). The
        ' handler fires whenever focus leaves, even without an edit, so it relies on
        ' FromStringFormatNoSens(…, 0, 3) accepting the text ToStringFormatNoSens(…, 3, 0)
        ' produced.
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN1_VLT_STD_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_VLT_STD_MEAS_HIGH.LostFocus
        ' This is the same commit as the low point, for the high measured point.
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ********************************************************************************************************************
    ' Extended voltage calib 
    Private Sub TXT_IN1_VLT_EXT_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_VLT_EXT_MEAS_LOW.LostFocus
        ' Extended measured points have no property, so this handler is the only path from their
        ' boxes into CalibInfo.
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN1_VLT_EXT_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_VLT_EXT_MEAS_HIGH.LostFocus
        ' The extended high measured point is also committed to memory only; the store button
        ' sends it.
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ********************************************************************************************************************
    ' Standard resistance calib 
    Private Sub TXT_IN1_RES_STD_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_RES_STD_MEAS_LOW.LostFocus
        ' The resistance measured points use the same parse arguments (0, 3) as voltage.
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_STD_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN1_RES_STD_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_RES_STD_MEAS_HIGH.LostFocus
        ' Each measured handler writes only its own entry, so the other entries keep their last
        ' values until their boxes lose focus.
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_STD_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ********************************************************************************************************************
    ' Extended resistance calib 
    Private Sub TXT_IN1_RES_EXT_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_RES_EXT_MEAS_LOW.LostFocus
        ' The extended resistance low point has no property and is committed only here.
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_EXT_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN1_RES_EXT_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN1_RES_EXT_MEAS_HIGH.LostFocus
        ' The extended resistance high point is also memory only until the store button.
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_EXT_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ********************************************************************************************************************
    ' Channel __2:
    ' ********************************************************************************************************************
    ' ********************************************************************************************************************
    ' Standard voltage calib 
    Private Sub TXT_IN2_VLT_STD_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_VLT_STD_MEAS_LOW.LostFocus
        ' Channel 2 handlers repeat channel 1, writing the _2 entries from the IN2 boxes.
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN2_VLT_STD_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_VLT_STD_MEAS_HIGH.LostFocus
        ' This parses into memory without Write, like every measured handler.
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ********************************************************************************************************************
    ' Extended voltage calib 
    Private Sub TXT_IN2_VLT_EXT_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_VLT_EXT_MEAS_LOW.LostFocus
        ' The extended voltage low point for channel 2 has no property either.
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN2_VLT_EXT_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_VLT_EXT_MEAS_HIGH.LostFocus
        ' This is the same commit for the channel 2 extended voltage high point.
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ********************************************************************************************************************
    ' Standard resistance calib 
    Private Sub TXT_IN2_RES_STD_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_RES_STD_MEAS_LOW.LostFocus
        ' The channel 2 standard resistance low point is parsed on focus loss.
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_STD_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN2_RES_STD_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_RES_STD_MEAS_HIGH.LostFocus
        ' The channel 2 standard resistance high point is parsed on focus loss.
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_STD_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ********************************************************************************************************************
    ' Extended resistance calib 
    Private Sub TXT_IN2_RES_EXT_MEAS_LOW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_RES_EXT_MEAS_LOW.LostFocus
        ' The channel 2 extended resistance low point has no property and is committed only here.
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_EXT_MEAS_LOW.Text, 0, 3)
    End Sub

    Private Sub TXT_IN2_RES_EXT_MEAS_HIGH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_IN2_RES_EXT_MEAS_HIGH.LostFocus
        ' This is the last measured handler. All sixteen measured boxes are covered, and no
        ' expected box has a LostFocus handler.
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_EXT_MEAS_HIGH.Text, 0, 3)
    End Sub

    ' ***************************************************************************************************

    Private Sub CBOX_In1_Switch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_In1_Switch.CheckedChanged
        ' Checked maps to 1 and Unchecked to 0. An Indeterminate state matches neither case, so
        ' the previous value is left in place and written again below.
        Select Case (CBOX_In1_Switch.CheckState)
            Case CheckState.Checked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_1.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_1.value = 0
        End Select
        ' Write(1) runs on every state change, so the switch takes effect immediately, unlike the
        ' calibration values, which wait for the store button.
        GlobalVars.D5072.DebugInfo.SensFrcCmdHead_1.Write(1)
    End Sub

    Private Sub BTN_In1_Forced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_In1_Forced.Click
        ' CULng parses the trimmed text: "  42 " gives 42, "12.5" rounds to even (12), and "12.6"
        ' gives 13. Empty, non-numeric or negative text throws, and because nothing catches it,
        ' neither the value nor Write is reached. Going through the property also rewrites the
        ' box, so "0042" then shows as "42".
        _In1Forced_Value = CULng(TXT_Forced_In1.Text.Trim())
        ' Write comes after the assignment so that the value written is the one just parsed.
        GlobalVars.D5072.DebugInfo.SensFrcValHead_1.Write(1)
    End Sub
    ' ***************************************************************************************************
    Private Sub CBOX_In2_Switch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_In2_Switch.CheckedChanged
        ' Channel 2 switch: Checked gives 1, Unchecked gives 0, and Indeterminate keeps the old
        ' value.
        Select Case (CBOX_In2_Switch.CheckState)
            Case CheckState.Checked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_2.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.DebugInfo.SensFrcCmdHead_2.value = 0
        End Select
        ' Write(1) runs on every change here too, including the Indeterminate case.
        GlobalVars.D5072.DebugInfo.SensFrcCmdHead_2.Write(1)
    End Sub

    Private Sub BTN_In2_Forced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_In2_Forced.Click
        ' The same CULng parsing and exceptions apply as for head 1, and the property setter
        ' reformats TXT_Forced_In2.
        _In2Forced_Value = CULng(TXT_Forced_In2.Text.Trim())
        ' The value written is the one the property just stored.
        GlobalVars.D5072.DebugInfo.SensFrcValHead_2.Write(1)
    End Sub

    Private Sub BT_StoreCalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_StoreCalib.Click
        ' Expected boxes are parsed here and nowhere else. Measured values are not reparsed; they
        ' go out as they stand in memory, set last by the LostFocus handlers or the properties.
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_STD_EXP_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_VLT_EXT_EXP_HIGH.Text, 0, 3)

        ' Within each resistance group, high is assigned before low, unlike the voltage groups.
        ' Each line sets a separate entry.
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_STD_EXP_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_STD_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_EXT_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_IN1_RES_EXT_EXP_HIGH.Text, 0, 3)

        ' The channel 2 expected values are parsed with the same (0, 3) arguments as channel 1.
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.VLT_Std_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_STD_EXP_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.VLT_Ext_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_VLT_EXT_EXP_HIGH.Text, 0, 3)

        ' These are the last four of the sixteen expected assignments; all of them run before
        ' either Write below.
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_STD_EXP_HIGH.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Std_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_STD_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_EXT_EXP_LOW.Text, 0, 3)
        GlobalVars.D5072.CalibInfo.RES_Ext_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_IN2_RES_EXT_EXP_HIGH.Text, 0, 3)


        ' CalibInfo.Write() comes after every expected value is in place. Moving it above the
        ' assignments would write the values held before this click.
        GlobalVars.D5072.CalibInfo.Write()

        ' EepromStore.Write() is called last, after CalibInfo.Write(), and this order is kept.
        GlobalVars.D5072.EepromStore.Write()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_DAMPCH1_0.Click
        ' Button1 handles BTN_DAMPCH1_0. It sets the channel 1 damping factor to 0 and writes it,
        ' ignoring TXT_DAMP_CH1.
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.Write(1)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_DAMPCH1_10.Click
        ' CInt parses TXT_DAMP_CH1: "10" gives 10 and "2.5" rounds to even (2). Blank or
        ' non-numeric text throws before Write, so the previous damping value stays in place.
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.value = CInt(TXT_DAMP_CH1.Text)
        GlobalVars.D5072.ConfigInfo.Ch1_DampFactor.Write(1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_DAMPCH2_0.Click
        ' Button2 handles BTN_DAMPCH2_0. It sets the channel 2 damping factor to 0 and writes it.
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.value = 0
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.Write(1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_DAMPCH2_10.Click
        ' Button3 handles BTN_DAMPCH2_10 and parses TXT_DAMP_CH2 with CInt, so it rounds and
        ' throws the same way as the channel 1 handler.
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.value = CInt(TXT_DAMP_CH2.Text)
        GlobalVars.D5072.ConfigInfo.Ch2_DampFactor.Write(1)
    End Sub

End Class
