' An operator panel for calibrating a strain input over Modbus. Each acquire button checks the
' port, reloads calibration, writes the typed range to the config, then runs a zero or a reference
' step. On success it stores the calibration to EEPROM and refreshes the parent panel. Both steps
' average 50 readings through Samples_acquiring. The parent panel is held as a late-bound Object,
' so _Parent must be set before any button is used.
Imports CommonDll

Public Class Pnl_strain_calibration
    Private Parent_pnl As Object = Nothing

    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub


    Public Sub _load()
        ' Shows the reference in range units by reversing the scaling in Reference_acquiring. With
        ' range 100000 and In_Second_Exp 262144, 262144*100000/524287 is about 50000.1, which CInt
        ' rounds to 50000.
        TXT_Strain_In_Max_user_range.Text = D5264S.ConfigInfo.In_Max_Range.value
        TXT__Strain_Reference.Text = CInt(D5264S.CalibInfo.In_Second_Exp.value * D5264S.ConfigInfo.In_Max_Range.value / 524287)
    End Sub

    Private Function Reference_acquiring(ByVal msgInfo As String, ByVal User As Boolean, ByVal _msg As String) As Boolean
        ' Returns False when the user cancels or enters a value above 100000. With User False the
        ' entry fields are hidden and a fixed reference of 100000 is used instead.
        Using Reference_form As New ReferenceCalib
        If User = False Then
            Reference_form.Lbl_Ref_Weight.Visible = False
            Reference_form.Txt_Reference.Visible = False
            Reference_form.Lbl_Info.Visible = False
        End If
        Reference_form.Lbl_Ref_Weight.Text = _msg
        Reference_form.ShowDialog()
        Select Case Reference_form.DialogResult
            Case Windows.Forms.DialogResult.OK
                If User Then Cursor.Current = Cursors.WaitCursor
                If User Then
                    If Convert.ToInt64(Reference_form.Output_Value) > 100000 Then
                        MsgBox("Value out of range.Please verify then retry.", MsgBoxStyle.OkCancel, "D5264S Reference")
                        Return False
                    End If
                    ' Maps the entered value onto the 524287 scale relative to the parent's Range.
                    ' For example, 50000 on a range of 200000 gives 0.25*524287 = 131071.75, which
                    ' CInt rounds to 131072.
                    D5264S.CalibInfo.In_Second_Exp.value = CInt((Reference_form.Output_Value() / Parent_pnl.Range) * 524287.0)

                    Select Case Params.InRange
                        Case Parameters.InputRange.Unpiolar
                            ' In unipolar mode a negative reference is flipped positive, because
                            ' the span point must lie on the positive side.
                            If D5264S.CalibInfo.In_Second_Exp.value < 0 Then
                                D5264S.CalibInfo.In_Second_Exp.value *= (-1)
                            End If
                        Case Else : 'do nothing 
                    End Select
                Else
                    D5264S.CalibInfo.In_Second_Exp.value = CInt((100000 / Parent_pnl.Range) * 524287.0)
                End If
                ' Meas is first written equal to Exp. It is then replaced in memory by the
                ' averaged live reading, and this function does not write that averaged value.
                D5264S.CalibInfo.In_Second_Meas.value = D5264S.CalibInfo.In_Second_Exp.value
                D5264S.CalibInfo.In_Second_Exp.Write(1)
                D5264S.CalibInfo.In_Second_Meas.Write(1)
                D5264S.CalibInfo.In_Second_Meas.value = Samples_acquiring(50)
                Parent_pnl.TXT_In_second_Meas.Text = D5264S.CalibInfo.In_Second_Meas.value
            Case Windows.Forms.DialogResult.Cancel
                Return False
        End Select
        End Using
        Return True
    End Function

    ''' <summary>
    ''' The prompt is OkOnly, so in practice the Ok branch runs. The old zero is kept so that the
    ''' span point can be shifted by the same amount the zero moved.
    ''' </summary>
    Private Function Zero_acquiring(ByVal msgInfo As String) As Boolean
        Dim msgHeader As String = "D5264S Zero acquiring procedure"
        Dim msgResult As MsgBoxResult
        Dim Temp_zero As Long
        msgResult = MsgBox(msgInfo, MsgBoxStyle.OkOnly, msgHeader)
        ' This must be captured before the zero is re-measured below, or the difference on the
        ' next lines would always be zero.
        Temp_zero = D5264S.CalibInfo.In_First_Meas.value
        Select Case msgResult
            Case MsgBoxResult.Ok
                Cursor.Current = Cursors.WaitCursor
                Parent_pnl.InputRange()
                D5264S.CalibInfo.In_First_Meas.value = D5264S.CalibInfo.In_First_Exp.value
                D5264S.CalibInfo.In_First_Exp.Write(1)
                D5264S.CalibInfo.In_First_Meas.Write(1)
                D5264S.CalibInfo.In_First_Meas.value = Samples_acquiring(50)
                Parent_pnl.TXT_In_first_Meas.Text = D5264S.CalibInfo.In_First_Meas.value
                ' If the old zero was 1000 and the new zero is 1200, Temp_zero is -200. A span of
                ' 50000 then becomes 50200, so the span keeps its distance from the zero.
                Temp_zero = Temp_zero - D5264S.CalibInfo.In_First_Meas.value
                D5264S.CalibInfo.In_Second_Meas.value = D5264S.CalibInfo.In_Second_Meas.value - Temp_zero
                D5264S.CalibInfo.In_Second_Meas.Write(1)
            Case MsgBoxResult.Cancel
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Blocks the UI thread for about Nsamples*100 ms, which is about 5 s for the 50 samples the
    ''' callers use. The result is an integer average truncated by \, so 7 readings summing to 100
    ''' give 14.
    ''' </summary>
    Private Function Samples_acquiring(ByVal Nsamples As UInt16) As Integer
        Dim Temp As Integer = 0
        Dim i As Short
        For i = 0 To Nsamples - 1
            D5264S.InputInfo.Input_Value.Read(1)
            Temp = Temp + D5264S.InputInfo.Input_Value.value
            System.Threading.Thread.Sleep(100)
        Next
        Return (Temp \ Nsamples)
    End Function

    Private Sub Btn_Aquire_Zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Aquire_Zero.Click
        Dim Setup_Form As New FormComSetup

        'Check to see if we're connected.
        If Setup_Form.ModBus_InitializeComPort(0) Then
            ' The parent's timer is turned on when it is off, before any device access.
            If Not Parent_pnl.D5264S_Timer.Enabled Then
                Parent_pnl.D5264S_Timer.Enabled = True
            End If
            ' Calibration is reread so that the values later written with WriteIN start from the
            ' device's current state and not from stale memory.
            D5264S.CalibInfo.Read()
            Parent_pnl.Range = TXT_Strain_In_Max_user_range.Text.Trim()
            ' The range is mirrored as -max for the minimum. It is written before acquisition so
            ' the device samples at the new range.
            D5264S.ConfigInfo.In_Max_Range.value = CInt(TXT_Strain_In_Max_user_range.Text)
            D5264S.ConfigInfo.In_Min_Range.value = D5264S.ConfigInfo.In_Max_Range.value * -1
            D5264S.ConfigInfo.Write()
            ' On failure the routine exits before anything is stored to EEPROM.
            If Zero_acquiring("Apply no strain before proceeding." & vbNewLine & _
                              "Press OK button to continue.") = False Then Exit Sub
            ' After a successful zero, the calibration is written, stored to EEPROM, read back,
            ' and displayed, in that order.
            Parent_pnl.TmStartStop()
            D5264S.CalibInfo.WriteIN()
            D5264S.EepromStore.Write()
            Parent_pnl.ReadFromSerial()
            Parent_pnl.VarsToScreen()
            Cursor.Current = Cursors.Default
            Dim msgHeader As String = "D5264S Zero acquiring procedure"
            Dim msgInfo As String = "Calibration written successfully." & vbNewLine & _
                                    "Press OK button to continue."
            Dim msgResult As MsgBoxResult = MsgBox(msgInfo, MsgBoxStyle.OkCancel, msgHeader)
        Else
            MsgBox("Please connect module before proceeding", MsgBoxStyle.OkOnly, "D5264S")
        End If
    End Sub

    Private Sub BTN_Aquire_Reference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Aquire_Reference.Click
        Dim Setup_Form As New FormComSetup

        'Check to see if we're connected.
        If Setup_Form.ModBus_InitializeComPort(0) Then
            If Not Parent_pnl.D5264S_Timer.Enabled Then
                Parent_pnl.D5264S_Timer.Enabled = True
            End If
            D5264S.CalibInfo.Read()
            ' This setup matches the zero handler. Range must be set on the parent before
            ' Reference_acquiring, because that function divides by it.
            Parent_pnl.Range = TXT_Strain_In_Max_user_range.Text.Trim()
            D5264S.ConfigInfo.In_Max_Range.value = CInt(TXT_Strain_In_Max_user_range.Text)
            D5264S.ConfigInfo.In_Min_Range.value = D5264S.ConfigInfo.In_Max_Range.value * -1
            D5264S.ConfigInfo.Write()
            If Reference_acquiring("Set input reference before proceeding." & vbNewLine & _
                              "Press OK button to continue.", True, "Reference strain (Div) :") = False Then Exit Sub
            Parent_pnl.TmStartStop()
            D5264S.CalibInfo.WriteIN()
            D5264S.EepromStore.Write()
            Parent_pnl.ReadFromSerial()
            Parent_pnl.VarsToScreen()
            Cursor.Current = Cursors.Default
            Dim msgHeader As String = "D5264S Reference acquiring procedure"
            Dim msgInfo As String = "Calibration written successfully." & vbNewLine & _
                                    "Press OK button to continue."
            Dim msgResult As MsgBoxResult = MsgBox(msgInfo, MsgBoxStyle.OkCancel, msgHeader)
        Else
            MsgBox("Please connect module before proceeding", MsgBoxStyle.OkOnly, "D5264S")
        End If

    End Sub

    Private Sub BTN_BACK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_BACK.Click
        ' Only hides the panel. Its state and parent link are kept for the next time it is shown.
        Me.Visible = False
    End Sub
End Class
