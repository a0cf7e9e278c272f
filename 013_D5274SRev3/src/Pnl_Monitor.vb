''' <summary>
''' The Monitor tab of the D5274S: its one input (sensor temperature or measured value, cold
''' junction, minimum and maximum), the theoretical output and the status lamps, as the panel's tick
''' code fills them. 012's two-channel monitor is bound to the D5072's registers; this one holds the
''' controls the D5274S panel names, and its reset sends the D5274S's own sensor limit reset.
''' </summary>
Public Class Pnl_Monitor
    Inherits UserControl

    Public GB_CH1_VALUES As New GroupBox With {.Text = "Field values", .Location = New Point(74, 10), .Size = New Size(310, 85)}
    Public TXT_IN1_MEAS_VALUE As New TextBox With {.Enabled = False, .Location = New Point(6, 13), .Size = New Size(85, 20)}
    Public TXT_IN1_SENSTEMP_VALUE As New TextBox With {.Enabled = False, .Location = New Point(6, 13), .Size = New Size(85, 20)}
    Public LBL_Head1_Temperature As New Label With {.Text = "Sensor temperature", .Location = New Point(97, 16), .Size = New Size(161, 18)}
    Public LBL_Head1_Value As New Label With {.Text = "[°C]", .Location = New Point(270, 16), .Size = New Size(36, 18)}
    Public TXT_IN1_CJUNCTION_TEMP As New TextBox With {.Enabled = False, .Location = New Point(6, 35), .Size = New Size(85, 20)}
    Public LBL_CH1_CJ_Temp As New Label With {.Text = "Cold junction temperature", .Location = New Point(97, 38), .Size = New Size(161, 18)}
    Public LB_Ch1_Temp As New Label With {.Text = "[°C]", .Location = New Point(270, 38), .Size = New Size(36, 18)}
    Public TXT__VIRTUAL_OUT1 As New TextBox With {.Enabled = False, .Location = New Point(6, 57), .Size = New Size(85, 20)}

    Public GB_Head1_Min_Max As New GroupBox With {.Text = "Sensor minimum and maximum", .Location = New Point(74, 100), .Size = New Size(310, 95)}
    Public TXT_IN1_SENS_MIN_TEMP As New TextBox With {.Enabled = False, .Location = New Point(6, 16), .Size = New Size(85, 20)}
    Public LBL_Head1_TMin As New Label With {.Text = "Minimum temperature", .Location = New Point(97, 19), .Size = New Size(161, 18)}
    Public LBL_Head1_TMinUnit As New Label With {.Text = "[°C]", .Location = New Point(270, 19), .Size = New Size(36, 18)}
    Public TXT_IN1_SENS_MAX_TEMP As New TextBox With {.Enabled = False, .Location = New Point(6, 41), .Size = New Size(85, 20)}
    Public LBL_Head1_TMax As New Label With {.Text = "Maximum temperature", .Location = New Point(97, 44), .Size = New Size(161, 18)}
    Public LBL_Head1_TMaxUnit As New Label With {.Text = "[°C]", .Location = New Point(270, 44), .Size = New Size(36, 18)}
    Public WithEvents BT_RESET_HEAD1 As New Button With {.Text = "Reset", .Location = New Point(6, 66), .Size = New Size(85, 23)}

    Public GB_ALARM_STATUS As New GroupBox With {.Text = "Status", .Location = New Point(391, 10), .Size = New Size(311, 82)}
    Public ARLM_1 As New CustomCBox With {._Text = "Alarm A", .Location = New Point(6, 17)}
    Public ARLM_2 As New CustomCBox With {._Text = "Alarm B", .Location = New Point(6, 42)}
    Public SensBurnout As New CustomCBox With {._Text = "Sensor burnout", .Location = New Point(156, 17)}
    Public CUM_FLT As New CustomCBox With {._Text = "Cumulative fault", .Location = New Point(156, 42)}

    Public Sub New()
        Size = New Size(777, 450)
        ' The measured-value label lies under the temperature label: the panel brings the one its
        ' sensor family needs to the front.
        GB_CH1_VALUES.Controls.AddRange({TXT_IN1_SENSTEMP_VALUE, TXT_IN1_MEAS_VALUE, LBL_Head1_Temperature,
            New Label With {.Text = "Measured value", .Location = LBL_Head1_Temperature.Location, .Size = LBL_Head1_Temperature.Size},
            LBL_Head1_Value, TXT_IN1_CJUNCTION_TEMP, LBL_CH1_CJ_Temp, LB_Ch1_Temp, TXT__VIRTUAL_OUT1,
            New Label With {.Text = "Theoretical output", .Location = New Point(97, 60), .Size = New Size(161, 18)},
            New Label With {.Text = "[µA]", .Location = New Point(270, 60), .Size = New Size(36, 18)}})
        GB_Head1_Min_Max.Controls.AddRange({TXT_IN1_SENS_MIN_TEMP, LBL_Head1_TMin, LBL_Head1_TMinUnit,
            TXT_IN1_SENS_MAX_TEMP, LBL_Head1_TMax, LBL_Head1_TMaxUnit, BT_RESET_HEAD1})
        GB_ALARM_STATUS.Controls.AddRange({ARLM_1, ARLM_2, SensBurnout, CUM_FLT})
        Controls.AddRange({GB_CH1_VALUES, GB_Head1_Min_Max, GB_ALARM_STATUS})
    End Sub

    Private Sub BT_RESET_HEAD1_Click(sender As Object, e As EventArgs) Handles BT_RESET_HEAD1.Click
        D5274.Command.WriteInSensLimitReset()
    End Sub

End Class
