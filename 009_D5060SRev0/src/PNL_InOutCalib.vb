''' <summary>
''' Lets the operator view and edit the calibration points held in D5060S.CalibInfo and the debug
''' overrides held in D5060S.DebugInfo. Each write button first copies the form's controls into the
''' info object and then calls its Write. Each read button calls Read first and then copies the info
''' object back into the controls. The order inside each handler therefore decides whether the
''' values sent or shown are fresh or stale. Several text boxes route key presses through TextCheck,
''' and unchecking the main switch resets the debug controls.
''' </summary>
Public Class PNL_InOutCalib
    ''' <summary>
    ''' Copies the checkboxes, radio buttons and forced values into DebugInfo before Write, so Write
    ''' works from the values now on the form.
    ''' </summary>
    Private Sub BTN_WRITE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_DEBUG_WRITE.Click
        WriteDebug()

        D5060S.DebugInfo.Write()
    End Sub

    ''' <summary>
    ''' Read must run before ReadDebug, or the controls would show whatever DebugInfo held before
    ''' this click.
    ''' </summary>
    Private Sub BTN_READ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_DEBUG_READ.Click
        D5060S.DebugInfo.Read()
        ReadDebug()
    End Sub

    ''' <summary>
    ''' The In and Out write buttons do the same thing: both copy and write all twelve calibration
    ''' fields, not just their own half.
    ''' </summary>
    Private Sub BTN_IN_WRITE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_IN_WRITE.Click
        WriteCalib()

        D5060S.CalibInfo.Write()
    End Sub

    ''' <summary>
    ''' The In and Out read buttons likewise refresh the whole calibration set, so every calibration
    ''' text box on the panel is overwritten.
    ''' </summary>
    Private Sub BTN_IN_READ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_IN_READ.Click
        D5060S.CalibInfo.Read()
        ReadCalib()
    End Sub

    Private Sub BTN_OUT_WRITE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_OUT_WRITE.Click
        WriteCalib()

        D5060S.CalibInfo.Write()
    End Sub

    Private Sub BTN_OUT_READ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_OUT_READ.Click
        D5060S.CalibInfo.Read()
        ReadCalib()
    End Sub

    ''' <summary>
    ''' Copies the twelve CalibInfo values into their text boxes, each forced (FRCD) and measured
    ''' (MEAS) pair side by side: input frequency low and high, output current low and high, output
    ''' voltage low and high.
    ''' </summary>
    Private Sub ReadCalib()
        TXT_FREQ_LOW_FRCD.Text = D5060S.CalibInfo.InFreqLowFrcd.value
        TXT_FREQ_LOW_MEAS.Text = D5060S.CalibInfo.InFreqLowMeas.value


        TXT_FREQ_HIGH_FRCD.Text = D5060S.CalibInfo.InFreqHighFrcd.value
        TXT_FREQ_HIGH_MEAS.Text = D5060S.CalibInfo.InFreqHighMeas.value


        TXT_OUT_CURR_LOW_MEAS.Text = D5060S.CalibInfo.OutCurrLowMeas.value
        TXT_OUT_CURR_LOW_FRCD.Text = D5060S.CalibInfo.OutCurrLowFrcd.value

        TXT_OUT_CURR_HIGH_MEAS.Text = D5060S.CalibInfo.OutCurrHighMeas.value
        TXT_OUT_CURR_HIGH_FRCD.Text = D5060S.CalibInfo.OutCurrHighFrcd.value

        TXT_OUT_VLT_LOW_MEAS.Text = D5060S.CalibInfo.OutVoltLowMeas.value
        TXT_OUT_VLT_LOW_FRCD.Text = D5060S.CalibInfo.OutVoltLowFrcd.value

        TXT_OUT_VLT_HIGH_MEAS.Text = D5060S.CalibInfo.OutVoltHighMeas.value
        TXT_OUT_VLT_HIGH_FRCD.Text = D5060S.CalibInfo.OutVoltHighFrcd.value
    End Sub

    ''' <summary>
    ''' Mirror of ReadCalib, copying each text box's text into the matching CalibInfo field. The
    ''' text is assigned as typed, and no range or format check is done here.
    ''' </summary>
    Private Sub WriteCalib()
        D5060S.CalibInfo.InFreqLowFrcd.value = TXT_FREQ_LOW_FRCD.Text
        D5060S.CalibInfo.InFreqLowMeas.value = TXT_FREQ_LOW_MEAS.Text

        D5060S.CalibInfo.InFreqHighFrcd.value = TXT_FREQ_HIGH_FRCD.Text
        D5060S.CalibInfo.InFreqHighMeas.value = TXT_FREQ_HIGH_MEAS.Text

        D5060S.CalibInfo.OutCurrLowMeas.value = TXT_OUT_CURR_LOW_MEAS.Text
        D5060S.CalibInfo.OutCurrLowFrcd.value = TXT_OUT_CURR_LOW_FRCD.Text

        D5060S.CalibInfo.OutCurrHighMeas.value = TXT_OUT_CURR_HIGH_MEAS.Text
        D5060S.CalibInfo.OutCurrHighFrcd.value = TXT_OUT_CURR_HIGH_FRCD.Text

        D5060S.CalibInfo.OutVoltLowMeas.value = TXT_OUT_VLT_LOW_MEAS.Text
        D5060S.CalibInfo.OutVoltLowFrcd.value = TXT_OUT_VLT_LOW_FRCD.Text

        D5060S.CalibInfo.OutVoltHighMeas.value = TXT_OUT_VLT_HIGH_MEAS.Text
        D5060S.CalibInfo.OutVoltHighFrcd.value = TXT_OUT_VLT_HIGH_FRCD.Text
    End Sub

    ''' <summary>
    ''' Each checkbox maps to 1 when checked and 0 when not.
    ''' </summary>
    Private Sub WriteDebug()
        If CB_MAIN_SW.Checked Then
            D5060S.DebugInfo.MainSw.value = 1
        Else
            D5060S.DebugInfo.MainSw.value = 0
        End If

        If CB_GREEN_LED.Checked Then
            D5060S.DebugInfo.GreenLedCommand.value = 1
        Else
            D5060S.DebugInfo.GreenLedCommand.value = 0
        End If

        If CB_YELLOW_LED.Checked Then
            D5060S.DebugInfo.YellowLedCommand.value = 1
        Else
            D5060S.DebugInfo.YellowLedCommand.value = 0
        End If

        If CB_RED_LED.Checked Then
            D5060S.DebugInfo.RedLedCommand.value = 1
        Else
            D5060S.DebugInfo.RedLedCommand.value = 0
        End If


        If CB_FLT_RED_LED.Checked Then
            D5060S.DebugInfo.CumFltLed.value = 1
        Else
            D5060S.DebugInfo.CumFltLed.value = 0
        End If


        ' The alarm contact is inverted against the checkboxes: Open gives 0 and anything else
        ' gives 1. So if neither radio button is checked, the value written is 1.
        If RB_ALR_CONTACT_OPEN.Checked Then
            D5060S.DebugInfo.AlrOutContact.value = 0
        Else
            D5060S.DebugInfo.AlrOutContact.value = 1
        End If


        ' Forced sensor and output values go across as the text typed in their boxes.
        D5060S.DebugInfo.SensFrcdValue.value = TXT_SENS_FRCD_VALUE.Text
        D5060S.DebugInfo.OutFrcdValue.value = TXT_OUT_FRCD_VALUE.Text

    End Sub

    ''' <summary>
    ''' Only an exact 1 checks a box. Any other stored value, for example 2, leaves it unchecked.
    ''' </summary>
    Private Sub ReadDebug()
        If D5060S.DebugInfo.MainSw.value = 1 Then
            CB_MAIN_SW.Checked = True
        Else
            CB_MAIN_SW.Checked = False
        End If

        If D5060S.DebugInfo.GreenLedCommand.value = 1 Then
            CB_GREEN_LED.Checked = True
        Else
            CB_GREEN_LED.Checked = False
        End If

        If D5060S.DebugInfo.YellowLedCommand.value = 1 Then
            CB_YELLOW_LED.Checked = True
        Else
            CB_YELLOW_LED.Checked = False
        End If

        If D5060S.DebugInfo.RedLedCommand.value = 1 Then
            CB_RED_LED.Checked = True
        Else
            CB_RED_LED.Checked = False
        End If


        If D5060S.DebugInfo.CumFltLed.value = 1 Then
            CB_FLT_RED_LED.Checked = True
        Else
            CB_FLT_RED_LED.Checked = False
        End If


        ' 0 selects Open, and every other value selects Closed. Setting one radio button clears
        ' the other only if both share a container.
        If D5060S.DebugInfo.AlrOutContact.value = 0 Then
            RB_ALR_CONTACT_OPEN.Checked = True
        Else
            RB_ALR_CONTACT_CLOSED.Checked = True
        End If

        TXT_SENS_FRCD_VALUE.Text = D5060S.DebugInfo.SensFrcdValue.value
        TXT_OUT_FRCD_VALUE.Text = D5060S.DebugInfo.OutFrcdValue.value
    End Sub

    ''' <summary>
    ''' Key-press handlers below forward here, so the filtering through TXT_Positive_Numbers sits in
    ''' one place. The two high-frequency text boxes have no such handler.
    ''' </summary>
    Private Sub TextCheck(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        TXT_Positive_Numbers(e)
    End Sub
    Private Sub TXT_FREQ_LOW_FRCD_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_FREQ_LOW_FRCD.KeyPress
        TextCheck(e)
    End Sub
    Private Sub TXT_FREQ_LOW_MEAS_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_FREQ_LOW_MEAS.KeyPress
        TextCheck(e)
    End Sub
    Private Sub TXT_OUT_CURR_LOW_FRCD_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_CURR_LOW_FRCD.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_OUT_CURR_LOW_MEAS_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_CURR_LOW_MEAS.KeyPress
        TextCheck(e)
    End Sub
    Private Sub TXT_OUT_CURR_HIGH_FRCD_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_CURR_HIGH_FRCD.KeyPress
        TextCheck(e)
    End Sub
    Private Sub TXT_OUT_CURR_HIGH_MEAS_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_CURR_HIGH_MEAS.KeyPress
        TextCheck(e)
    End Sub
    Private Sub TXT_OUT_VLT_LOW_FRCD_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_VLT_LOW_FRCD.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_OUT_VLT_LOW_MEAS_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_VLT_LOW_MEAS.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_OUT_VLT_HIGH_FRCD_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_VLT_HIGH_FRCD.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_OUT_VLT_HIGH_MEAS_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_VLT_HIGH_MEAS.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_SENS_FRCD_VALUE_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_SENS_FRCD_VALUE.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_OUT_FRCD_VALUE_KeyPress(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_OUT_FRCD_VALUE.KeyPress
        TextCheck(e)
    End Sub

    ''' <summary>
    ''' Turning the main switch off writes 0 to DebugInfo.MainSw at once. The LED, alarm and
    ''' forced-value controls are only reset on the form, and they reach DebugInfo on the next
    ''' WriteDebug. Turning the switch on changes nothing here.
    ''' </summary>
    Private Sub CB_MAIN_SW_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_MAIN_SW.CheckedChanged
        If CB_MAIN_SW.Checked = False Then
            D5060S.DebugInfo.MainSw.value = 0
            CB_GREEN_LED.Checked = False
            CB_YELLOW_LED.Checked = False
            CB_RED_LED.Checked = False
            CB_FLT_RED_LED.Checked = False
            ' Clearing Open without checking Closed can leave neither radio button selected. A
            ' later WriteDebug then writes 1 for the alarm contact.
            RB_ALR_CONTACT_OPEN.Checked = False
            ' The forced-value boxes are set to "0" through implicit conversion of the number to
            ' text.
            TXT_SENS_FRCD_VALUE.Text = 0
            TXT_OUT_FRCD_VALUE.Text = 0
        End If
    End Sub

    Private Sub TXT_FREQ_LOW_MEAS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_FREQ_LOW_MEAS.KeyPress

    End Sub

    Private Sub TXT_FREQ_LOW_FRCD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_FREQ_LOW_FRCD.KeyPress

    End Sub
End Class
