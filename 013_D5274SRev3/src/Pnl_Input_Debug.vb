''' <summary>
''' The Inputs Debug &amp; Cal tab of the D5274S (debug mode): the input calibration read from the
''' module (registers 600..631, measured and forced points of each range) and the virtual input
''' value the tick code shows. It holds the members of 012's panel that the D5274S panel calls,
''' bound to the D5274S's own registers.
''' </summary>
Public Class Pnl_Input_Debug
    Inherits UserControl

    Public TXT_IN1_VIRTUAL_VALUE As New TextBox With {.ReadOnly = True, .Location = New Point(30, 20), .Size = New Size(90, 20)}
    Public LB_Calibration As New ListBox With {.Location = New Point(30, 50), .Size = New Size(500, 120)}

    Public Sub New()
        Controls.AddRange({TXT_IN1_VIRTUAL_VALUE, LB_Calibration,
            New Label With {.Text = "Virtual input value", .Location = New Point(130, 23), .Size = New Size(150, 18)}})
    End Sub

    ''' <summary>
    ''' Lists the input calibration last read from the module: per range, the measured and forced
    ''' values of its low and high point.
    ''' </summary>
    Friend Sub Initialization()
        With D5274.InCalibInfo
            LB_Calibration.Items.Clear()
            LB_Calibration.Items.Add("500 mV: low " & .InVlt500mVLowMeas.value & " / " & .InVlt500mVLowFrcd.value & ", high " & .InVlt500mVHighMeas.value & " / " & .InVlt500mVHighFrcd.value)
            LB_Calibration.Items.Add("100 mV: low " & .InVlt100mVLowMeas.value & " / " & .InVlt100mVLowFrcd.value & ", high " & .InVlt100mVHighMeas.value & " / " & .InVlt100mVHighFrcd.value)
            LB_Calibration.Items.Add("5 kΩ: low " & .InRes5KohmLowMeas.value & " / " & .InRes5KohmLowFrcd.value & ", high " & .InRes5KohmHighMeas.value & " / " & .InRes5KohmHighFrcd.value)
            LB_Calibration.Items.Add("500 Ω: low " & .InRes500ohmLowMeas.value & " / " & .InRes500ohmLowFrcd.value & ", high " & .InRes500ohmHighMeas.value & " / " & .InRes500ohmHighFrcd.value)
        End With
    End Sub

End Class
