''' <summary>
''' Panel that switches the device between normal and maintenance mode by setting DBG_SWITCH and
''' writing it to serial (0 for normal, 125 for maintenance). Two timers blink a green or a red
''' indicator button to show the current mode. _LOAD and the handlers call into the parent object,
''' so _Parent must be set first. Leaving through the inactive button, once the dialog returns OK,
''' writes 0, hides the panel, re-enables the parent's menu and read/write buttons, and stops both
''' timers.
''' </summary>
Public Class Pnl_Maintenance
    Dim Parent_pnl = Nothing
    Sub _LOAD()
        ' Checking RB_OFF may already raise RB_OFF_CheckedChanged; the explicit calls below still
        ' run if it was already checked.
        RB_OFF.Checked = True
        MAINTENACE_MODE(0)
        TM_GREEN_LED.Start()
        Parent_pnl.TmStartStop()
        LB_IN_MEAS_DATA.Text = Parent_pnl.Pnl_Monitor.LB_IN_MEAS_DATA.Text

    End Sub
    Public Property _Parent As Object
        Get
            Return Me.Parent_pnl
        End Get
        Set(value As Object)
            Me.Parent_pnl = value
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Every mode change goes through here, and the value is stored before the write call.
    ''' </summary>
    Private Sub MAINTENACE_MODE(ByVal value As UInt16)
        D5254S.DebugInfo.DBG_SWITCH.value = value
        D5254S.DebugInfo.DBG_SWITCH.WriteToSerial()
    End Sub
    Private Sub BTN_MNT_INACTIVE_Click(sender As Object, e As EventArgs) Handles BTN_MNT_INACTIVE.Click
        Dim _DBox As New DBox_Maintenance
        Dim _Result As DialogResult = _DBox.ShowDialog()
        _DBox.Dispose()
        ' Any result other than OK or Cancel does nothing, so the panel stays active.
        Select Case _Result
            Case Windows.Forms.DialogResult.OK
                MAINTENACE_MODE(0)
                Me.Visible = False
                Me.SendToBack()

                Parent_pnl.MainForm.MN_Main.Enabled = True
                Parent_pnl.MainForm.BT_Read.Enabled = True
                Parent_pnl.MainForm.BT_Write.Enabled = True

                TM_RED_LED.Stop()
                TM_GREEN_LED.Stop()

                Parent_pnl.TmStartStop()

            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select
    End Sub
    Private Sub RB_ON_CheckedChanged(sender As Object, e As EventArgs) Handles RB_ON.CheckedChanged
        ' CheckedChanged also fires on uncheck, so this acts only on the newly checked button. The
        ' green button is reset so it doesn't stay Lime once its blinking stops.
        If RB_ON.Checked = True Then
            MAINTENACE_MODE(125)
            TM_GREEN_LED.Stop()
            BT_NORMAL_OPERATION.BackColor = Color.DarkSeaGreen
            TM_RED_LED.Start()
        End If
    End Sub
    Private Sub RB_OFF_CheckedChanged(sender As Object, e As EventArgs) Handles RB_OFF.CheckedChanged
        If RB_OFF.Checked = True Then
            MAINTENACE_MODE(0)
            TM_RED_LED.Stop()
            BT_MAINTENANCE_MODE.BackColor = Color.MistyRose
            TM_GREEN_LED.Start()
        End If
    End Sub
    Private Sub TM_GREEN_LED_Tick(sender As Object, e As EventArgs) Handles TM_GREEN_LED.Tick
        ' Each tick swaps the two colours, so the button blinks at the timer's interval.
        If BT_NORMAL_OPERATION.BackColor = Color.DarkSeaGreen Then
            BT_NORMAL_OPERATION.BackColor = Color.Lime
        Else
            BT_NORMAL_OPERATION.BackColor = Color.DarkSeaGreen
        End If
    End Sub
    Private Sub TM_RED_LED_Tick(sender As Object, e As EventArgs) Handles TM_RED_LED.Tick
        If BT_MAINTENANCE_MODE.BackColor = Color.MistyRose Then
            BT_MAINTENANCE_MODE.BackColor = Color.Red
        Else
            BT_MAINTENANCE_MODE.BackColor = Color.MistyRose
        End If
    End Sub
    Private Sub BTN_ACK_Click(sender As Object, e As EventArgs) Handles BTN_ACK.Click
        Parent_pnl.ACK_ALRM1
        Parent_pnl.ACK_ALRM2
    End Sub
End Class
