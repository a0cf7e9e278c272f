' Switches the D5072 panel between data scanning and data editing, and passes temperature-scale
' and CSV requests on to its child panels. TimerStart may push zeroed force commands and an EEPROM
' store to the module. In the factory path it also re-reads the module and locks the parameter
' panels through Pnl_Status, then starts Main_Timer. TimerStop turns the timer off, unlocks the
' panels and reapplies the session role.
Imports CommonDll
Imports CommonDll.General

Partial Public Class Pnl_D5072_Rev3
    Inherits System.Windows.Forms.UserControl

#Region "Routines to start and Stop recording data"

    Public Sub TimerStart()

        ' Without a passing module check nothing happens: nothing is written, the timer stays off
        ' and the button caption is unchanged.
        If Not MainForm.ModuleCheck Then Exit Sub

        'identify the right field and write

        If DebugMode = False Or TestPhase = False Then
            ' Each force command is zeroed before Write(1). Indexes 3 and 5 write only output 1 and
            ' index 4 writes both; any other index writes no command but still stores the EEPROM.
            Select Case D5000ModelIndex

                Case 3, 5
                    D5072.ConfigInfo.Out1_FrcCmd.value = 0
                    D5072.ConfigInfo.Out1_FrcCmd.Write(1)
                Case 4
                    D5072.ConfigInfo.Out1_FrcCmd.value = 0
                    D5072.ConfigInfo.Out1_FrcCmd.Write(1)

                    D5072.ConfigInfo.Out2_FrcCmd.value = 0
                    D5072.ConfigInfo.Out2_FrcCmd.Write(1)

            End Select
            ' Reached whenever DebugMode and TestPhase are not both True; for example, DebugMode
            ' True with TestPhase False still writes and stores.
            D5072.EepromStore.Write()
        End If


        ' Only the factory password re-reads the module before scanning; Btn_Read stays True while
        ' ReadFromModule runs and is reset on both success and failure.
        If SelectedPwd = Pwds.Factory Then
            MainForm.ShowWaitingPanel(True)
            Btn_Read = True
            ReadModule = False
            Star = False
            MainForm.UpdateTitle()
            If Not ReadFromModule() Then
                Btn_Read = False
                MainForm.ShowWaitingPanel(False)
                ' A failed read abandons the start: the timer stays off and the panels keep their
                ' current enabled state.
                Exit Sub
            End If
            Btn_Read = False
            MainForm.ShowWaitingPanel(False)
            AnyChange = False
            ModuleFileName = ""
            MainForm.UpdateTitle()
            ' Parameter panels are locked only in this factory path; other passwords leave them as
            ' they are while scanning.
            Pnl_Status(False)
        Else
            ' For non-factory sessions, reselecting the already selected tab is the only step
            ' taken before the timer starts.
            TabControl1.SelectTab(TabControl1.SelectedTab)
        End If

        ' While scanning, Main_Timer ticks every 500 ms and the button caption reads Stop.
        Main_Timer.Interval = 500
        Main_Timer.Enabled = True
        BT_TimerStart_5072.Text = "Stop"
        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        MainForm.DisableMenu()

    End Sub

    Public Sub TimerStop()
        Main_Timer.Enabled = False

        Main_Timer.Enabled = False
        BT_TimerStart_5072.Text = "Start"
        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()
        Pnl_Status(True)
        ' UserRole runs after the blanket re-enable, so whatever it sets for SessionRole is what
        ' remains.
        UserRole(SessionRole)
    End Sub

    ''' <summary>
    ''' Indexes 3 and 5 leave Input2 and Output2 untouched; other indexes change nothing.
    ''' </summary>
    Private Sub Pnl_Status(ByVal Status As Boolean)
        Select Case D5000ModelIndex
            Case 3, 5
                Pnl_Input1.Enabled = Status
                Pnl_Output1.Enabled = Status
                Pnl_Alarm2.Enabled = Status
                GB_COMMON_PARAMETERS.Enabled = Status
            Case 4
                Pnl_Input1.Enabled = Status
                Pnl_Input2.Enabled = Status
                Pnl_Output1.Enabled = Status
                Pnl_Alarm2.Enabled = Status
                GB_COMMON_PARAMETERS.Enabled = Status
                ' On index 4, Output2 follows Status only while Alarm2 has no alarm type; with any
                ' alarm type it stays disabled even when unlocking.
                If Pnl_Alarm2._AlarmType = Pnl_Alarm.AlarmType.None Then
                    Pnl_Output2.Enabled = Status
                Else
                    Pnl_Output2.Enabled = False
                End If
        End Select

    End Sub

#End Region

#Region "Save Data to CSV file"
    Public Function SaveCsvFile(ByVal FName As String)

        ' The result is False only when the logger panel fails to save the file.
        If Pnl_Logger.SaveCsvFile(FName) = False Then
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Change Temperature Scale"
    Public Sub CelsiusScale()
        ' Sets Celsius on all five child panels and °C as the unit text on both outputs, without
        ' checking the current scale.
        Pnl_Input1._TemperatureScale = TemperatureEnum.Celsius
        Pnl_Input2._TemperatureScale = TemperatureEnum.Celsius
        Pnl_Output1._TemperatureScale = TemperatureEnum.Celsius
        Pnl_Output2._TemperatureScale = TemperatureEnum.Celsius
        Pnl_Alarm2._TemperatureScale = Pnl_Alarm.TemperatureEnum.Celsius
        Pnl_Output1._InUnit = "°C"
        Pnl_Output2._InUnit = "°C"
    End Sub

    Public Sub FahrenheitScale()
        ' A panel already in Fahrenheit shows it: converting again would take °F for °C.
        If GlobalVars.TemperatureScale = TemperatureEnum.Fahrenheit Then Exit Sub
        Pnl_Input1._TemperatureScale = TemperatureEnum.Fahrenheit
        Pnl_Input2._TemperatureScale = TemperatureEnum.Fahrenheit
        Pnl_Output1._TemperatureScale = TemperatureEnum.Fahrenheit
        Pnl_Output2._TemperatureScale = TemperatureEnum.Fahrenheit
        Pnl_Alarm2._TemperatureScale = Pnl_Alarm.TemperatureEnum.Fahrenheit
        Pnl_Output1._InUnit = "°F"
        Pnl_Output2._InUnit = "°F"
    End Sub
#End Region

#Region "Start/Stop Timer button"
    Private Sub BT_TimerStart_5072_Click(sender As Object, e As EventArgs) Handles BT_TimerStart_5072.Click
        ' Clears the unsaved-change flag and the file name and refreshes the title before
        ' TmStartStop runs.
        AnyChange = False
        ModuleFileName = ""
        MainForm.UpdateTitle()
        TmStartStop()
    End Sub

#End Region

#Region "Show CustomPanel and when hide"
    Private Sub BTN_CUSTOM_SENSOR_Click(sender As Object, e As EventArgs) Handles BTN_CUSTOM_SENSOR.Click
        ' The panel is brought to the front before it is shown, then its delme routine is called.
        Pnl_Custom.BringToFront()
        Pnl_Custom.Visible = True
        Pnl_Custom.delme()
    End Sub
#End Region

#Region "Show CallendarVanDusen Panel"
    Private Sub BTN_CALLENDAR_VAN_DUSEN_Click(sender As Object, e As EventArgs) Handles BTN_CALLENDAR_VAN_DUSEN.Click
        ' Same sequence as the custom sensor panel: bring to front, show, then call DelMe.
        Pnl_CallendarVanDusen.BringToFront()
        Pnl_CallendarVanDusen.Visible = True
        Pnl_CallendarVanDusen.DelMe()
    End Sub
#End Region

End Class
