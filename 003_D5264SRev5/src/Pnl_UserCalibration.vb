Public Class Pnl_UserCalibration
    'For Delelgate.
    Public Sub delme()

    End Sub

    ''' <summary>
    ''' The entered value is the ammeter reading in 100 nA units, so 4.012 mA is typed as 40120.
    ''' Text that CLng cannot convert, including an empty box, throws here before anything is sent.
    ''' </summary>
    Private Sub BT_ZeroCal_Click(sender As System.Object, e As System.EventArgs) Handles BT_ZeroCal.Click

        Dim objfromcomsetup As New CommonDll.FormComSetup

        If objfromcomsetup.ModBus_InitializeComPort(0) = False Then

            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub

        End If

        'Compute the values.
        D5264S.CalibInfo.Out_First_Meas.value = CLng(TXT_ZeroValue.Text.Trim)

        'Write to the device.
        D5264S.CalibInfo.WriteOut()

        'Writes in the EEPROM.
        D5264S.EepromStore.Write()

    End Sub

    ''' <summary>
    ''' Same as the zero point, for the 20 mA reading.
    ''' </summary>
    Private Sub BT_SpanCal_Click(sender As System.Object, e As System.EventArgs) Handles BT_SpanCal.Click

        Dim objfromcomsetup As New CommonDll.FormComSetup

        If objfromcomsetup.ModBus_InitializeComPort(0) = False Then

            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub

        End If

        'Compute the value.
        D5264S.CalibInfo.Out_Second_Meas.value = CLng(TXT_SpanValue.Text.Trim)

        'Write to the device.
        D5264S.CalibInfo.WriteOut()

        'Writes in the EEPROM.
        D5264S.EepromStore.Write()

    End Sub

    ''' <summary>
    ''' Both sleeps block the UI thread, about 3 s in total.
    ''' </summary>
    Private Sub BT_RestoreCalib_Click(sender As System.Object, e As System.EventArgs) Handles BT_RestoreCalib.Click

        Dim objfromcomsetup As New CommonDll.FormComSetup

        If objfromcomsetup.ModBus_InitializeComPort(0) = False Then

            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub

        End If

        'Forces the factories default calibration constants.
        D5264S.EepromStore.LoadFS()

        'Wait used for the writing cycle. 
        System.Threading.Thread.Sleep(1500)

        'Writes in the EEPROM.
        D5264S.EepromStore.Write()

        'Wait used for the writing cycle. 
        System.Threading.Thread.Sleep(1500)

    End Sub

    ''' <summary>
    ''' The panel is hidden in both branches, but the force switch is only cleared when the port
    ''' opens.
    ''' </summary>
    Private Sub BT_Back_Click(sender As System.Object, e As System.EventArgs) Handles BT_Back.Click
        Dim objfromcomsetup As New CommonDll.FormComSetup

        If objfromcomsetup.ModBus_InitializeComPort(0) = False Then

            Visible = False

            SendToBack()

            Exit Sub

        End If

        Visible = False

        SendToBack()

        ' Zero releases the output held by the Force value buttons.
        D5264S.DebugInfo.Out_Frc_Switch.value = CULng(0) 'Has to be a zero.
        D5264S.DebugInfo.Write()

    End Sub

    ''' <summary>
    ''' Forces 4 mA for the ammeter reading and sets Out_First_Meas to the nominal 40000 until Zero
    ''' calibration writes the measured value.
    ''' </summary>
    Private Sub BT_FrcZero_Click(sender As System.Object, e As System.EventArgs) Handles BT_FrcZero.Click

        Dim objfromcomsetup As New CommonDll.FormComSetup

        If objfromcomsetup.ModBus_InitializeComPort(0) = False Then

            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub

        End If

        'Force the output to the first calibration point. 4 mA
        D5264S.CalibInfo.Read()

        'Compute the value.
        D5264S.CalibInfo.Out_First_Meas.value = 40000

        'Write to the device.
        D5264S.CalibInfo.WriteOut()

        D5264S.DebugInfo.Out_Frc_Switch.value = CULng(1) 'Has to be a one.
        ' Values are in 100 nA units, so 40000 is 4 mA, the zero point.
        D5264S.DebugInfo.Out_Frc_Value.value = 40000
        D5264S.DebugInfo.Write()

    End Sub

    Private Sub BT_FrcSpan_Click(sender As System.Object, e As System.EventArgs) Handles BT_FrcSpan.Click

        Dim objfromcomsetup As New CommonDll.FormComSetup

        If objfromcomsetup.ModBus_InitializeComPort(0) = False Then

            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub

        End If

        'Force the output to the second calibration point. 20 mA
        D5264S.CalibInfo.Read()

        'Compute the value.
        D5264S.CalibInfo.Out_Second_Meas.value = 200000

        'Write to the device.
        D5264S.CalibInfo.WriteOut()
        D5264S.DebugInfo.Out_Frc_Switch.value = CULng(1) 'Has to be a one.
        ' 200000 × 100 nA = 20 mA, the span point.
        D5264S.DebugInfo.Out_Frc_Value.value = 200000
        D5264S.DebugInfo.Write()

    End Sub
End Class
