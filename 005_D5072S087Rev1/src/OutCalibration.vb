' Dialog that takes a resistance reading for output 1 and accepts it only between 399 and 401. An
' accepted reading is stored, output 1 is switched off over serial, and the host panel is asked to
' write calibration and store EEPROM; an out-of-range reading restarts the panel's
' auto-calibration instead.
Imports System.Globalization
Imports CommonDll
Public Class OutCalibration
    ''' <summary>
    ''' Host panel passed to the constructor; its members are reached late-bound because the field
    ''' has no declared type.
    ''' </summary>
    Dim MainPnl
    Sub New(ByVal Pnl As UserControl)

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        MainPnl = Pnl
    End Sub

    Private Sub OutCalibration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainPnl.txt_ForcedValueOut.Text = ToStringFormat(CLng(CalibOutHigh), 1)
        Me.lbl_Out_Calibration.Text = "Inserire il valore resistenza" & vbCrLf & "letto sul multimetro collegato sull'OUT 1."
        Me.Button1.Enabled = True
        Me.Button1.Visible = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckInsertedValue() Then
            Me.Text = "Calibrazione Uscita"

            ' Parsed as en-US, so a dot is the decimal separator; CheckInsertedValue has already
            ' turned commas into dots, so "400,2" becomes 400.2 and passes.
            If Double.Parse(txt_Out_Calibration.Text, New CultureInfo("en-US")) > 401 Or Double.Parse(txt_Out_Calibration.Text, New CultureInfo("en-US")) < 399 Then
                MsgInfo("Verificare il valore di resistenza inserito")
                MainPnl.AutoCal1()
                txt_Out_Calibration.Text = ""
                Close()
                Exit Sub
            End If

            MainPnl.txt_MeasuredHighOut.Text = txt_Out_Calibration.Text
            D5072_087Info.CalibInfo.MeasuredHighOut.value = FromStringFormat(txt_Out_Calibration.Text, 0, 1)

            MainPnl.CBox_Output_Switch_Out1.Checked = False
            ' Masking with &HFFFE clears bit 0, matching the unchecked Out1 box, and keeps bits 1
            ' to 15.
            D5072_087Info.DebugInfo.OutputSwitch.value = D5072_087Info.DebugInfo.OutputSwitch.value And &HFFFEUL
            D5072_087Info.DebugInfo.OutputSwitch.WriteToSerial()
            MainPnl.WriteToSerialCalibration()

            If Not MainPnl.ModuleEepromStore Then
                MsgError("Communication Error")
            End If
            Close()
        End If
    End Sub

    Private Function CheckInsertedValue() As Boolean
        If Not IsNumber(txt_Out_Calibration.Text) Then
            MsgBox("Please verify the inserted value and retry")
            Return False
        Else
            If txt_Out_Calibration.Text.Contains(",") Then
                txt_Out_Calibration.Text = txt_Out_Calibration.Text.Replace(",", ".")
            End If
            Return True
        End If
    End Function

End Class
