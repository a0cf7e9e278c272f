Imports CommonDll

''' <summary>
''' The D5264S strain-gauge module over Modbus (group 1, software 4 and 5): 003's screen Pnl_5264
''' on 003's registers (D5264S_Vars), hosting this part's Pnl_strain_calibration and 003's
''' Pnl_Chart (the Monitor tab) and Pnl_UserCalibration (the output calibration).
''' </summary>
Public Class Pnl_5264_Rev6

    Public Sub New(ByVal frm As Form)
        MyBase.New(frm, D5264S.ConfigInfo)
        InitializeComponent()
        Pnl_strain_calibration._Parent = Me
        Pnl_Chart._Parent = Me
    End Sub

    Protected Overrides Function ModbusSettings() As Object
        Return General.ModbusCfg
    End Function

    Public Overrides Function ReadFromSerial() As Boolean
        Return D5264S.ConfigInfo.Read() AndAlso D5264S.CalibInfo.Read()
    End Function

    Public Overrides Function WriteToSerial() As Boolean
        Return D5264S.ConfigInfo.Write()
    End Function

    Public Overrides Function ModuleEepromStore() As Boolean
        Return D5264S.EepromStore.Write()
    End Function

    Public Function MBus_initializtion() As Boolean
        Return D5264S.EepromStore.MBus_Reset()
    End Function

    Public Overrides Function InputRange() As Boolean
        Input_Range(Params.InRange)
        Return D5264S.ConfigInfo.In_Min_Range.Write(addrSlave)
    End Function

    Public Overrides Sub VarsToScreen()
        MyBase.VarsToScreen()
        TXT_In_first_Meas.Text = D5264S.CalibInfo.In_First_Meas.value
        TXT_In_second_Meas.Text = D5264S.CalibInfo.In_Second_Meas.value
    End Sub

    ''' <summary>
    ''' Brings the box within the limits of the named field (with a message unless HideMsg), then
    ''' narrows the field to 0 up to the accepted value.
    ''' </summary>
    Public Sub FieldUpdating(ByVal Name As String, ByVal Value As TextBox, ByVal HideMsg As Boolean)
        Dim field As Parameters.ParameterStruct = Params.getField(Name)
        Dim number As Long = Math.Min(Math.Max(CLng(Val(Value.Text)), field.MinValue), field.MaxValue)
        If CStr(number) <> Value.Text.Trim And Not HideMsg Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
        Value.Text = CStr(number)
        field.MinValue = 0
        field.MaxValue = number
        Params.setField = field
    End Sub

    Public Sub ToolTip_Msg(ByVal Name As String, ByVal Value As TextBox, ByVal hyst As Boolean)
        Dim field As Parameters.ParameterStruct = Params.getField(Name)
        Dim divisor As Integer = If(hyst, 2, 1)
        D5264S_toolTip.SetToolTip(Value, field.MinValue / divisor & " to " & field.MaxValue / divisor)
    End Sub

    ''' <summary>
    ''' A failed read stops the scanning before the error is shown.
    ''' </summary>
    Private Sub D5264S_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles D5264S_Timer.Tick
        If Not (D5264S.InputInfo.Read() AndAlso D5264S.DebugInfo.Out_Virtual_Value.Read(addrSlave)) Then
            TmStartStop()
            ASCII.MsgError("Communication Error")
            Exit Sub
        End If
        TXT_In_Value.Text = D5264S.InputInfo.Input_User_Value.value
        If Pnl_Chart._MonitoredValue = D5264S_Rev5.Pnl_Chart.Monitored_Value.Input Then
            Pnl_Chart.Acquiring_data(D5264S.InputInfo.Input_User_Value.value)
        Else
            Pnl_Chart.Acquiring_data(D5264S.DebugInfo.Out_Virtual_Value.value)
        End If
    End Sub

    ''' <summary>
    ''' The chart asks for its axes when it restarts its series.
    ''' </summary>
    Public Sub ChartUpdating()
        If Pnl_Chart._MonitoredValue = D5264S_Rev5.Pnl_Chart.Monitored_Value.Input Then
            Pnl_Chart.Init("D5264S", "Input", "Time (s)", "Div", Pnl_Chart._MonitoredValue)
        Else
            Pnl_Chart.Init("D5264S", "Output", "Time (s)", "uA", Pnl_Chart._MonitoredValue)
        End If
    End Sub

    Private Sub Pnl_Chart_MonitoringChange(ByVal sender As Object, ByVal e As EventArgs) Handles Pnl_Chart.MonitoringChange
        Pnl_Chart.Series_initialization(0)
    End Sub

End Class
