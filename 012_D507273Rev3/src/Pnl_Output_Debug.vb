''' <summary>
''' Shows the two outputs' calibration, forcing and debug values held in the shared GlobalVars.D5072
''' model, and sends edits from the panel back to it. Each property's getter reads its model field
''' directly, so the model holds the current value and the text box only shows it. Each setter
''' stores the value first and then redraws its box from the model. Initialization fills the eight
''' calibration boxes from the model. Edited measured values go into the model when their box loses
''' focus, expected values are read only by the store button, and the forcing controls write their
''' own fields straight away.
''' </summary>
Public Class Pnl_Output_Debug

    ''' <summary>
    ''' The calibration properties show their value with ToStringFormatNoSens(value, 1, 0), and the
    ''' handlers below parse it back with FromStringFormatNoSens(text, 0, 1). The two argument pairs
    ''' are mirrored, so a value redrawn by a setter parses back the same way.
    ''' </summary>
    Public Property _Out1MeasLow As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value = value
            TXT_Meas_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value, 1, 0)
        End Set
    End Property
    Public Property _Out1ExpLow As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value = value
            TXT_Exp_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value, 1, 0)
        End Set
    End Property
    Public Property _Out2MeasLow As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value = value
            TXT_Meas_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value, 1, 0)
        End Set
    End Property
    Public Property _Out2ExpLow As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value = value
            TXT_Exp_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value, 1, 0)
        End Set
    End Property
    Public Property _Out1MeasHigh As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value = value
            TXT_Meas_high_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value, 1, 0)
        End Set
    End Property
    Public Property _Out1ExpHigh As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value = value
            TXT_Exp_High_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value, 1, 0)
        End Set
    End Property
    Public Property _Out2MeasHigh As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value = value
            TXT_Meas_high_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value, 1, 0)
        End Set
    End Property
    Public Property _Out2ExpHigh As UInt64
        Get
            Return GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value = value
            TXT_Exp_High_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value, 1, 0)
        End Set
    End Property
    ''' <summary>
    ''' The forced-value setters put the raw UInt64 into Text through VB's implicit conversion to a
    ''' plain decimal string, without ToStringFormatNoSens. The forced boxes therefore use a
    ''' different text format from the calibration boxes.
    ''' </summary>
    Public Property _Out1Forced_Value As UInt64
        Get
            Return GlobalVars.D5072.ConfigInfo.Out1_FrcVal.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.ConfigInfo.Out1_FrcVal.value = value
            TXT_Forced_Out1.Text = GlobalVars.D5072.ConfigInfo.Out1_FrcVal.value
        End Set
    End Property
    Public Property _Out2Forced_Value As UInt64
        Get
            Return GlobalVars.D5072.ConfigInfo.Out2_FrcVal.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.ConfigInfo.Out2_FrcVal.value = value
            TXT_Forced_Out2.Text = GlobalVars.D5072.ConfigInfo.Out2_FrcVal.value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the DebugInfo output value and shows it as a plain decimal string, like the
    ''' forced values. Initialization does not fill this box.
    ''' </summary>
    Public Property _Out1Virtual_Value As UInt64
        Get
            Return GlobalVars.D5072.DebugInfo.AOut_OutVal_1.value
        End Get
        Set(value As UInt64)
            GlobalVars.D5072.DebugInfo.AOut_OutVal_1.value = value
            TXT__VirtualOut1.Text = GlobalVars.D5072.DebugInfo.AOut_OutVal_1.value
        End Set
    End Property


    ''' <summary>
    ''' Fills only the eight calibration boxes, with the same formatting the setters use. The forced
    ''' and virtual boxes show data only once their property setters have run.
    ''' </summary>
    Friend Sub Initialization()

        TXT_Exp_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value, 1, 0)
        TXT_Exp_High_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value, 1, 0)

        TXT_Meas_Low_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value, 1, 0)
        TXT_Meas_high_Out1.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value, 1, 0)

        TXT_Exp_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value, 1, 0)
        TXT_Exp_High_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value, 1, 0)

        TXT_Meas_Low_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value, 1, 0)
        TXT_Meas_high_Out2.Text = GlobalVars.ToStringFormatNoSens(GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value, 1, 0)
    End Sub


    ''' <summary>
    ''' This handler and the three after it only copy the parsed number into the model field; none
    ''' calls Write. An edit therefore stays in the model until a later Write call covers that
    ''' field.
    ''' </summary>
    Private Sub TXT_Meas_Low_Out1_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_Low_Out1.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_Low_Out1.Text, 0, 1)
    End Sub

    Private Sub TXT_Meas_high_Out1_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_high_Out1.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_high_Out1.Text, 0, 1)
    End Sub

    Private Sub TXT_Meas_Low_Out2_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_Low_Out2.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_Low_Out2.Text, 0, 1)
    End Sub

    Private Sub TXT_Meas_high_Out2_LostFocus(sender As Object, e As EventArgs) Handles TXT_Meas_high_Out2.LostFocus
        GlobalVars.D5072.CalibInfo.Out_Calib_Measured_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_Meas_high_Out2.Text, 0, 1)
    End Sub

    ''' <summary>
    ''' Only Checked and Unchecked are handled. If the box is Indeterminate, the previous command
    ''' value is kept, but Write(1) still runs and sends that old value again.
    ''' </summary>
    Private Sub CBOX_Out1_Switch_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_Out1_Switch.CheckedChanged
        Select Case CBOX_Out1_Switch.CheckState
            Case CheckState.Checked
                GlobalVars.D5072.ConfigInfo.Out1_FrcCmd.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.ConfigInfo.Out1_FrcCmd.value = 0
        End Select
        GlobalVars.D5072.ConfigInfo.Out1_FrcCmd.Write(1)
    End Sub


    ''' <summary>
    ''' Mirrors the output 1 handler for the second output's force command, including the Write(1)
    ''' that runs in every state.
    ''' </summary>
    Private Sub CBOX_Out2_Switch_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_Out2_Switch.CheckedChanged
        Select Case CBOX_Out2_Switch.CheckState
            Case CheckState.Checked
                GlobalVars.D5072.ConfigInfo.Out2_FrcCmd.value = 1
            Case CheckState.Unchecked
                GlobalVars.D5072.ConfigInfo.Out2_FrcCmd.value = 0
        End Select
        GlobalVars.D5072.ConfigInfo.Out2_FrcCmd.Write(1)
    End Sub


    ''' <summary>
    ''' Assigning the trimmed text to the UInt64 property relies on implicit string-to-number
    ''' conversion. Text that is not numeric throws before Write is reached. Through the setter, "
    ''' 42 " becomes 42 in the model and the box is redrawn as "42". The model is updated before
    ''' Write(1) is called.
    ''' </summary>
    Private Sub BTN_Out1_Forced_Click(sender As Object, e As EventArgs) Handles BTN_Out1_Forced.Click
        _Out1Forced_Value = TXT_Forced_Out1.Text.Trim
        GlobalVars.D5072.ConfigInfo.Out1_FrcVal.Write(1)

    End Sub

    ''' <summary>
    ''' Same sequence as the output 1 button, for the second output's forced value.
    ''' </summary>
    Private Sub BTN_Out2_Forced_Click(sender As Object, e As EventArgs) Handles BTN_Out2_Forced.Click
        _Out2Forced_Value = TXT_Forced_Out2.Text.Trim
        GlobalVars.D5072.ConfigInfo.Out2_FrcVal.Write(1)
    End Sub

    ''' <summary>
    ''' Only the four expected values are parsed here. The measured values are whatever the
    ''' LostFocus handlers last put into the model. Text that the parser rejects fails here, before
    ''' anything is written.
    ''' </summary>
    Private Sub BT_StoreCalib_Click(sender As Object, e As EventArgs) Handles BT_StoreCalib.Click
        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_1.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_Low_Out1.Text, 0, 1)
        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_1.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_High_Out1.Text, 0, 1)

        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_Low_2.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_Low_Out2.Text, 0, 1)
        GlobalVars.D5072.CalibInfo.Out_Calib_Expected_High_2.value = GlobalVars.FromStringFormatNoSens(TXT_Exp_High_Out2.Text, 0, 1)

        ' This runs after all four expected fields are assigned, so the single CalibInfo.Write
        ' follows the complete set of model updates.
        GlobalVars.D5072.CalibInfo.Write()

        ' The EEPROM steps run only after the calibration write has returned, in this order:
        ' StoreFS, then EepromStore.Write.
        GlobalVars.D5072.EepromStore.StoreFS()
        GlobalVars.D5072.EepromStore.Write()

    End Sub
End Class
