''' <summary>
''' Hides the device-output calibration panel and sends its settings to the device over Modbus.
''' Every handler first opens the port and stops if no device answers; Back instead just hides the
''' panel. The force buttons write a fixed value to the low or high measurement and to DebugMode
''' with MainSwitch set to 1. Zero and span then store typed values and send WriteOutCalib. Back
''' resets DebugMode, and Restore sends WriteOutFsRestore then WriteOutCalib.
''' </summary>
Public Class Pnl_UserCalibration
    Public Id As UShort

    Private Sub BT_ZeroCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_ZeroCal.Click
        Dim com As New CommonDll.FormComSetup

        ' A result equal to Nothing, the default of the returned type, counts as no device, and
        ' nothing is written.
        If com.ModBus_InitializeComPort(0) = Nothing Then
            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub
        End If

        ' The order is: store the parsed text, write that field, then send WriteOutCalib.
        D5274.OutCalibInfo.OutLowMeas.value = FromStringFormatNoSens(TXT_ZeroValue.Text.Trim, 1, 0)
        D5274.OutCalibInfo.OutLowMeas.Write(1)
        D5274.Command.WriteOutCalib()


    End Sub

    Private Sub BT_SpanCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_SpanCal.Click
        Dim com As New CommonDll.FormComSetup

        If com.ModBus_InitializeComPort(0) = Nothing Then
            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub
        End If

        D5274.OutCalibInfo.OutHighMeas.value = FromStringFormatNoSens(TXT_SpanValue.Text.Trim, 1, 0)
        D5274.OutCalibInfo.OutHighMeas.Write(1)
        D5274.Command.WriteOutCalib()


    End Sub

    Private Sub BT_RestoreCalib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_RestoreCalib.Click
        Dim com As New CommonDll.FormComSetup

        If com.ModBus_InitializeComPort(0) = Nothing Then
            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub
        End If

        D5274.Command.WriteOutFsRestore()

        ' Each pause keeps the two commands 1.5 s apart and blocks the UI thread meanwhile.
        System.Threading.Thread.Sleep(1500)

        D5274.Command.WriteOutCalib()

        System.Threading.Thread.Sleep(1500)


        MsgBox("Restore completed", MsgBoxStyle.Information, "Output calibration parameters")
    End Sub

    Private Sub BT_Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Back.Click
        Dim com As New CommonDll.FormComSetup

        ' With no device the panel still hides, but DebugMode is left unwritten.
        If com.ModBus_InitializeComPort(0) = Nothing Then
            Me.Visible = False
            Me.SendToBack()
            Exit Sub
        End If


        Me.Visible = False
        Me.SendToBack()


        ' Setting both fields to Nothing and writing them undoes what the force buttons set.
        D5274.DebugMode.OutFrcValue.value = Nothing
        D5274.DebugMode.MainSwitch.value = Nothing
        D5274.DebugMode.Write()


    End Sub

    Private Sub BT_FrcZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_FrcZero.Click
        Dim com As New CommonDll.FormComSetup

        If com.ModBus_InitializeComPort(0) = Nothing Then
            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub
        End If

        ' 4000# * 10 gives the Double 40000. No WriteOutCalib is sent here.
        D5274.OutCalibInfo.OutLowMeas.value = 4000# * 10
        D5274.OutCalibInfo.OutLowMeas.Write(1)

        D5274.DebugMode.OutFrcValue.value = 4000# * 10
        D5274.DebugMode.MainSwitch.value = 1
        D5274.DebugMode.Write()

    End Sub

    Private Sub BT_FrcSpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_FrcSpan.Click
        Dim com As New CommonDll.FormComSetup

        If com.ModBus_InitializeComPort(0) = Nothing Then
            CommonDll.ASCII.MsgError("No device connected.")
            Exit Sub
        End If

        ' The same as the zero force, but 20000# * 10 = 200000 goes to the high measurement.
        D5274.OutCalibInfo.OutHighMeas.value = 20000# * 10
        D5274.OutCalibInfo.OutHighMeas.Write(1)

        D5274.DebugMode.OutFrcValue.value = 20000# * 10
        D5274.DebugMode.MainSwitch.value = 1
        D5274.DebugMode.Write()

    End Sub
End Class
