''' <summary>
''' The D5264S strain-gauge module over the ASCII link (software 3; SWC5090 points revisions 0 and 2
''' here too): 003's screen Pnl_5264 on this part's registers (D5264S_Vars), hosting this part's
''' Pnl_strain_calibration.
''' </summary>
Public Class Pnl_5264_Rev1_2

    Public Sub New(ByVal frm As Form)
        MyBase.New(frm, D5264S.ConfigInfo)
        InitializeComponent()
        Pnl_strain_calibration._Parent = Me
    End Sub

    Protected Overrides Function ModbusSettings() As Object
        Return General.ModbusInfo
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

    Public Overrides Function InputRange() As Boolean
        Input_Range(Params.InRange)
        Return D5264S.ConfigInfo.In_Min_Range.WriteToSerial()
    End Function

    Public Overrides Sub VarsToScreen()
        MyBase.VarsToScreen()
        TXT_In_first_Meas.Text = D5264S.CalibInfo.In_First_Meas.value
        TXT_In_second_Meas.Text = D5264S.CalibInfo.In_Second_Meas.value
    End Sub

    ''' <summary>
    ''' Shows the input in divisions; a failed read stops the scanning before the error is shown.
    ''' </summary>
    Private Sub D5264S_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles D5264S_Timer.Tick
        If D5264S.InputInfo.ReadFromSerial() Then
            TXT_In_Value.Text = D5264S.InputInfo.Input_User_Value.value
        Else
            TmStartStop()
            ASCII.MsgError("Communication Error")
        End If
    End Sub

End Class
