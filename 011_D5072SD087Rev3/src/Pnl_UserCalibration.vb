''' <summary>
''' Calibrates the zero and span of one of two analog outputs, chosen by Id. The force buttons set
''' the output's force value (40000 for zero, 200000 for span) and turn on its force command. The
''' zero and span buttons send the text typed in the box to the output's calibration register. They
''' then run the matching EepromStore calibration step and save the EEPROM. Back hides the panel and
''' clears the force command.
''' </summary>
Public Class Pnl_UserCalibration

    ''' <summary>
    ''' Every handler branches on this value, and only 1 and 2 match a case. Any other Id makes the
    ''' Select Case bodies do nothing.
    ''' </summary>
    Public Id As UShort

    Private Sub BT_ZeroCal_Click(sender As Object, e As EventArgs) Handles BT_ZeroCal.Click
        Select Case Id
            Case 1
                D5072.DebugInfo.AOut_Calib_1.value = FromStringFormatNoSens(TXT_ZeroValue.Text.Trim, 1, 0)
                D5072.DebugInfo.AOut_Calib_1.Write(1)
                D5072.EepromStore.ZeroOut1_Calib()
            Case 2
                D5072.DebugInfo.AOut_Calib_2.value = FromStringFormatNoSens(TXT_ZeroValue.Text.Trim, 1, 0)
                D5072.DebugInfo.AOut_Calib_2.Write(1)
                D5072.EepromStore.ZeroOut2_Calib()
        End Select
        ' This save sits outside the Select Case, so it runs for any Id, even when no calibration
        ' step ran.
        D5072.EepromStore.Write()
    End Sub

    Private Sub BT_SpanCal_Click(sender As Object, e As EventArgs) Handles BT_SpanCal.Click
        Select Case Id
            Case 1
                D5072.DebugInfo.AOut_Calib_1.value = FromStringFormatNoSens(TXT_SpanValue.Text.Trim, 1, 0)
                D5072.DebugInfo.AOut_Calib_1.Write(1)
                D5072.EepromStore.SpanOut1_Calib()
            Case 2
                D5072.DebugInfo.AOut_Calib_2.value = FromStringFormatNoSens(TXT_SpanValue.Text.Trim, 1, 0)
                D5072.DebugInfo.AOut_Calib_2.Write(1)
                D5072.EepromStore.SpanOut2_Calib()
        End Select
        D5072.EepromStore.Write()
    End Sub

    Private Sub BT_RestoreCalib_Click(sender As Object, e As EventArgs) Handles BT_RestoreCalib.Click
        ' Unlike the zero and span handlers, no EepromStore.Write call follows this reload.
        D5072.EepromStore.LoadFS()
    End Sub

    Private Sub BT_Back_Click(sender As Object, e As EventArgs) Handles BT_Back.Click
        Me.Visible = False
        Me.SendToBack()

        Select Case Id
            Case 1
                ' Setting the command to 0 on leaving releases any force left on by the force
                ' buttons, and the Write call sends it.
                D5072.ConfigInfo.Out1_FrcCmd.value = 0
                D5072.ConfigInfo.Out1_FrcCmd.Write(1)
            Case 2
                D5072.ConfigInfo.Out2_FrcCmd.value = 0
                D5072.ConfigInfo.Out2_FrcCmd.Write(1)
        End Select
    End Sub

    Private Sub BT_FrcZero_Click(sender As Object, e As EventArgs) Handles BT_FrcZero.Click
        Select Case Id
            Case 1
                D5072.ConfigInfo.Out1_FrcCmd.value = 1
                ' The force value is written before the command that turns forcing on. The span
                ' handler uses the same order with 200000.
                D5072.ConfigInfo.Out1_FrcVal.value = 40000
                D5072.ConfigInfo.Out1_FrcVal.Write(1)
                D5072.ConfigInfo.Out1_FrcCmd.Write(1)
            Case 2
                D5072.ConfigInfo.Out2_FrcCmd.value = 1
                D5072.ConfigInfo.Out2_FrcVal.value = 40000
                D5072.ConfigInfo.Out2_FrcVal.Write(1)
                D5072.ConfigInfo.Out2_FrcCmd.Write(1)
        End Select
    End Sub

    Private Sub BT_FrcSpan_Click(sender As Object, e As EventArgs) Handles BT_FrcSpan.Click
        Select Case Id
            Case 1
                D5072.ConfigInfo.Out1_FrcCmd.value = 1
                D5072.ConfigInfo.Out1_FrcVal.value = 200000
                D5072.ConfigInfo.Out1_FrcVal.Write(1)
                D5072.ConfigInfo.Out1_FrcCmd.Write(1)
            Case 2
                D5072.ConfigInfo.Out2_FrcCmd.value = 1
                D5072.ConfigInfo.Out2_FrcVal.value = 200000
                D5072.ConfigInfo.Out2_FrcVal.Write(1)
                D5072.ConfigInfo.Out2_FrcCmd.Write(1)
        End Select
    End Sub

End Class
