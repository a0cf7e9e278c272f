''' <summary>
''' Output calibration step: while the module forces its output to 4 or 20 mA (_FrcValue), the
''' operator types the current measured on the output. OK puts that reading into _TXT_OUT, which is
''' the calibration panel's TXT_OUT_1st_MEAS (4 mA) or TXT_OUT_2nd_MEAS (20 mA) when the caller
''' names no box; Cancel leaves the box as it was.
''' </summary>
Public Class DBOX_Calibration

    Public Enum Out_calibration
        _4_mA
        _20_mA
    End Enum

    Public Property _Parent As Object
    Public Property _FrcValue As Out_calibration
    Public Property _TXT_OUT As TextBox

    Private Sub DBOX_Calibration_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If _TXT_OUT Is Nothing Then
            _TXT_OUT = If(_FrcValue = Out_calibration._4_mA, _Parent.TXT_OUT_1st_MEAS, _Parent.TXT_OUT_2nd_MEAS)
        End If
        LB_FRC.Text = "Output forced to " & If(_FrcValue = Out_calibration._4_mA, "4", "20") & " mA." & vbCrLf & "Current measured on the output [100 nA]:"
        TXT_MEAS.Text = _TXT_OUT.Text
    End Sub

    ''' <summary>
    ''' The reading is taken however the dialog is closed with OK.
    ''' </summary>
    Private Sub DBOX_Calibration_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = DialogResult.OK Then _TXT_OUT.Text = TXT_MEAS.Text.Trim()
    End Sub

End Class
