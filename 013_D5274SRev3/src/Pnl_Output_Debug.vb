''' <summary>
''' The Outputs Debug &amp; Cal tab of the D5274S (debug mode): the output calibration read from the
''' module (registers 800..807), the forced output value (1118) and the virtual output the tick code
''' shows. The members are those of 012's panel that the D5274S panel sets, bound to the D5274S's
''' own registers; values are in µA with one hidden decimal, as in Pnl_UserCalibration.
''' </summary>
Public Class Pnl_Output_Debug
    Inherits UserControl

    Public TXT_Meas_Low_Out1 As TextBox = Row("Measured low [µA]", 0)
    Public TXT_Exp_Low_Out1 As TextBox = Row("Expected low [µA]", 1)
    Public TXT_Meas_high_Out1 As TextBox = Row("Measured high [µA]", 2)
    Public TXT_Exp_High_Out1 As TextBox = Row("Expected high [µA]", 3)
    Public TXT_Forced_Out1 As TextBox = Row("Forced value", 4)
    Public TXT__VirtualOut1 As TextBox = Row("Virtual output", 5)

    Private Function Row(ByVal label As String, ByVal n As Integer) As TextBox
        Controls.Add(New Label With {.Text = label, .Location = New Point(130, 23 + 26 * n), .Size = New Size(150, 18)})
        Row = New TextBox With {.ReadOnly = True, .Location = New Point(30, 20 + 26 * n), .Size = New Size(90, 20)}
        Controls.Add(Row)
    End Function

    Public Property _Out1MeasLow As UInt64
        Get
            Return D5274.OutCalibInfo.OutLowMeas.value
        End Get
        Set(value As UInt64)
            D5274.OutCalibInfo.OutLowMeas.value = value
            TXT_Meas_Low_Out1.Text = ToStringFormatNoSens(value, 1, 0)
        End Set
    End Property
    Public Property _Out1ExpLow As UInt64
        Get
            Return D5274.OutCalibInfo.OutLowFrcd.value
        End Get
        Set(value As UInt64)
            D5274.OutCalibInfo.OutLowFrcd.value = value
            TXT_Exp_Low_Out1.Text = ToStringFormatNoSens(value, 1, 0)
        End Set
    End Property
    Public Property _Out1MeasHigh As UInt64
        Get
            Return D5274.OutCalibInfo.OutHighMeas.value
        End Get
        Set(value As UInt64)
            D5274.OutCalibInfo.OutHighMeas.value = value
            TXT_Meas_high_Out1.Text = ToStringFormatNoSens(value, 1, 0)
        End Set
    End Property
    Public Property _Out1ExpHigh As UInt64
        Get
            Return D5274.OutCalibInfo.OutHighFrcd.value
        End Get
        Set(value As UInt64)
            D5274.OutCalibInfo.OutHighFrcd.value = value
            TXT_Exp_High_Out1.Text = ToStringFormatNoSens(value, 1, 0)
        End Set
    End Property
    Public Property _Out1Forced_Value As UInt64
        Get
            Return D5274.DebugMode.OutFrcValue.value
        End Get
        Set(value As UInt64)
            D5274.DebugMode.OutFrcValue.value = value
            TXT_Forced_Out1.Text = value
        End Set
    End Property
    Public Property _Out1Virtual_Value As UInt64
        Get
            Return D5274.MonitorInfo.OutCurrValue.value
        End Get
        Set(value As UInt64)
            D5274.MonitorInfo.OutCurrValue.value = value
            TXT__VirtualOut1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the output calibration last read from the module or the file.
    ''' </summary>
    Friend Sub Initialization()
        _Out1MeasLow = _Out1MeasLow
        _Out1ExpLow = _Out1ExpLow
        _Out1MeasHigh = _Out1MeasHigh
        _Out1ExpHigh = _Out1ExpHigh
    End Sub

End Class
