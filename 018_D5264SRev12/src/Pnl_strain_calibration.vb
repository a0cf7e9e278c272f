' Runs a two-point strain calibration for a D5264S module from a panel. The zero step averages the
' live input with no load applied. The reference step turns a typed reference into raw counts, and
' both steps write expected and measured calibration values to the module over serial. Both button
' handlers follow one sequence: confirm the module answers, validate the typed maximum range, push
' a symmetric range to the module, run one step, then have the parent panel store to EEPROM and
' refresh. The parent panel must be assigned through _Parent before any button is used, since its
' members are reached late-bound.
Imports System.Windows
Public Class Pnl_strain_calibration
    ''' <summary>
    ''' Typed as Object, so Range, InputRange, TmStartStop and the text boxes used below are
    ''' resolved at runtime against whatever panel is assigned.
    ''' </summary>
    Dim Parent_pnl = Nothing

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Property _Parent()
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value)
            Parent_pnl = value
            ' Redraws the panel once a new owner is assigned.
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Converts the stored second expected point from counts back to strain units: with a range of
    ''' 10000 and 262144 counts, 262144*10000/524287 is about 5000.0095, shown as 5000.
    ''' </summary>
    Public Sub _load()
        TXT_Strain_In_Max_user_range.Text = Global_variables.D5264S.ConfigInfo.In_Max_Range.value
        TXT__Strain_Reference.Text = CInt(Global_variables.D5264S.CalibInfo.In_Second_Exp.value * Global_variables.D5264S.ConfigInfo.In_Max_Range.value / 524287)
    End Sub

    ''' <summary>
    ''' When User is False the entry controls are hidden and a fixed 100000 is used instead of a
    ''' typed value. Returns False on cancel or on a rejected value, and True otherwise.
    ''' </summary>
    Private Function Reference_acquiring(ByVal msgInfo As String, ByVal User As Boolean, ByVal _MSG As String) As Boolean
        Using Ref_frm As New ReferenceCalib()
        If User = False Then
            Ref_frm.Lbl_Ref_Weight.Visible = False
            Ref_frm.Txt_Reference.Visible = False
            Ref_frm.Lbl_Info.Visible = False
        End If

        Ref_frm.Lbl_Ref_Weight.Text = _MSG
        Ref_frm.ShowDialog()
        Select Case Ref_frm.DialogResult
            Case Windows.Forms.DialogResult.OK
                If User = True Then System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                If User Then
                    ' Values above 100000 are rejected before anything is written to the module.
                    If Convert.ToInt64(Ref_frm.Output_Value) > 100000 Then
                        MsgBox("Value out of range.Please verify then retry.", MsgBoxStyle.OkCancel, "D5264S Reference")
                        Return False
                    Else
                        ' Scales the reference to counts: 5000 with a range of 10000 gives
                        ' 0.5*524287 = 262143.5, which CInt rounds to the even 262144.
                        Global_variables.D5264S.CalibInfo.In_Second_Exp.value = CInt((Ref_frm.Output_Value / (Parent_pnl.Range)) * 524287.0)
                        Select Case Global_variables.Params.InRange
                            Case Parameters.InputRange.Unpiolar
                                ' For the Unpiolar input range, a negative result is sign-flipped
                                ' so the expected point stays positive.
                                If Global_variables.D5264S.CalibInfo.In_Second_Exp.value < 0 Then Global_variables.D5264S.CalibInfo.In_Second_Exp.value *= -1
                            Case Else

                        End Select

                    End If
                Else
                    Global_variables.D5264S.CalibInfo.In_Second_Exp.value = CInt((100000 / (Parent_pnl.Range)) * 524287.0)

                End If
                ' Measured is seeded with the expected value and both are written before sampling,
                ' so the module holds a matching pair while the reading is taken. The 50-sample
                ' average then replaces measured.
                Global_variables.D5264S.CalibInfo.In_Second_Meas.value = Global_variables.D5264S.CalibInfo.In_Second_Exp.value
                Global_variables.D5264S.CalibInfo.In_Second_Exp.WriteToSerial()
                Global_variables.D5264S.CalibInfo.In_Second_Meas.WriteToSerial()
                Global_variables.D5264S.CalibInfo.In_Second_Meas.value = Samples_acquiring(50)
                Parent_pnl.TXT_In_second_Meas.Text = Global_variables.D5264S.CalibInfo.In_Second_Meas.value

            Case Windows.Forms.DialogResult.Cancel
                Return (False)
        End Select
        End Using
        Return (True)
    End Function
    ''' <summary>
    ''' After the prompt, sets the input range on the parent and writes the first expected/measured
    ''' pair. It then stores the averaged live input as the first measured point.
    ''' </summary>
    Private Function Zero_acquiring(ByVal msgInfo As String) As Boolean
        Dim MsgBanner As String = "D5264S Zero acquiring procedure"
        Dim Rep As MsgBoxResult = MsgBox(msgInfo, MsgBoxStyle.OkOnly, MsgBanner)
        Dim InFirstMeas As Long = Global_variables.D5264S.CalibInfo.In_First_Meas.value
        Select Case Rep
            Case MsgBoxResult.Ok
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Parent_pnl.InputRange()
                Global_variables.D5264S.CalibInfo.In_First_Meas.value = Global_variables.D5264S.CalibInfo.In_First_Exp.value
                Global_variables.D5264S.CalibInfo.In_First_Exp.WriteToSerial()
                Global_variables.D5264S.CalibInfo.In_First_Meas.WriteToSerial()
                Global_variables.D5264S.CalibInfo.In_First_Meas.value = Samples_acquiring(50)
                Parent_pnl.TXT_In_first_Meas.Text = Global_variables.D5264S.CalibInfo.In_First_Meas.value
                Dim ActualFirstMeas As Long = Global_variables.D5264S.CalibInfo.In_First_Meas.value
                ' Applies the zero shift to the second measured point as well, so the span keeps
                ' its offset. For example, an old value of 100 and a new one of 120 give a delta
                ' of -20, which raises the second measured value by 20.
                Dim Delta_in_first As Long = InFirstMeas - ActualFirstMeas
                Global_variables.D5264S.CalibInfo.In_Second_Meas.value -= Delta_in_first
                Global_variables.D5264S.CalibInfo.In_Second_Meas.WriteToSerial()

            Case MsgBoxResult.Cancel

                Return (False)
        End Select
        Return (True)

    End Function

    ''' <summary>
    ''' Reads the input Nsamples times with a 100 ms pause between reads. Fifty samples block the
    ''' calling thread for about 5 seconds. The \ operator returns the mean truncated toward zero.
    ''' </summary>
    Private Function Samples_acquiring(ByVal Nsamples As UInt16) As Integer
        Dim SumSamples As Integer = 0
        For i As Int16 = 0 To Nsamples - 1
            Global_variables.D5264S.InputInfo.Input_Value.ReadFromSerial()
            SumSamples += Global_variables.D5264S.InputInfo.Input_Value.value
            Threading.Thread.Sleep(100)
        Next
        Return (SumSamples \ Nsamples)
    End Function

    Private Sub Btn_Aquire_Zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Aquire_Zero.Click

        ' A failed gmcode read is treated as no module connected.
        If CommonDll.General.ModuleInfo.gmcode.ReadFromSerial = False Then
            MsgBox("Please connect module before proceeding", MsgBoxStyle.OkOnly, "D5264S")
        Else
            If Not Parent_pnl.D5264S_Timer.Enabled Then Parent_pnl.D5264S_Timer.Enabled = True
            ' Loads the module's current calibration first, so this step changes only its own
            ' point before WriteIN sends the set back.
            Global_variables.D5264S.CalibInfo.Read()
            Dim MaxRange As Double
            ' Rejects text that is not a number or that rounds to zero (for example 0.4), since
            ' Range later serves as a divisor in the reference step.
            If Not Double.TryParse(TXT_Strain_In_Max_user_range.Text.Trim, MaxRange) OrElse Math.Round(MaxRange) = 0 Then
                MsgBox("Please enter a valid maximum range.", MsgBoxStyle.OkOnly, "D5264S")
                Exit Sub
            End If
            Parent_pnl.Range = TXT_Strain_In_Max_user_range.Text.Trim
            Global_variables.D5264S.ConfigInfo.In_Max_Range.value = CInt(TXT_Strain_In_Max_user_range.Text)
            ' The minimum mirrors the maximum, so 10000 becomes -10000.
            Global_variables.D5264S.ConfigInfo.In_Min_Range.value = Global_variables.D5264S.ConfigInfo.In_Max_Range.value * -1
            Global_variables.D5264S.ConfigInfo.In_Max_Range.WriteToSerial()
            Global_variables.D5264S.ConfigInfo.In_Min_Range.WriteToSerial()

            If Zero_acquiring("Apply no strain before proceeding." & vbCrLf & "Press OK button to continue.") = False Then Exit Sub
            ' On success, the calibration is sent with WriteIN and persisted with
            ' ModuleEepromStore. It is then read back and shown, so the screen reflects what the
            ' module holds.
            Parent_pnl.TmStartStop()
            Global_variables.D5264S.CalibInfo.WriteIN()
            Parent_pnl.ModuleEepromStore()
            Parent_pnl.ReadFromSerial()
            Parent_pnl.VarsToScreen()

            System.Windows.Forms.Cursor.Current = Cursors.Default
            Dim MsgBanner As String = "D5264S Zero acquiring procedure"
            Dim MsgInfo As String = "Calibration written successfully." & vbCrLf & "Press OK button to continue."
            Dim rep As MsgBoxResult = MsgBox(MsgInfo, MsgBoxStyle.OkCancel, MsgBanner)
        End If

    End Sub

    ''' <summary>
    ''' Follows the same sequence as the zero handler, but runs the reference step with a typed
    ''' value.
    ''' </summary>
    Private Sub BTN_Aquire_Reference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Aquire_Reference.Click

        If CommonDll.General.ModuleInfo.gmcode.ReadFromSerial = False Then
            MsgBox("Please connect module before proceeding", MsgBoxStyle.OkOnly, "D5264S")
        Else
            If Not Parent_pnl.D5264S_Timer.Enabled Then Parent_pnl.D5264S_Timer.Enabled = True
            Global_variables.D5264S.CalibInfo.Read()
            Dim MaxRange As Double
            If Not Double.TryParse(TXT_Strain_In_Max_user_range.Text.Trim, MaxRange) OrElse Math.Round(MaxRange) = 0 Then
                MsgBox("Please enter a valid maximum range.", MsgBoxStyle.OkOnly, "D5264S")
                Exit Sub
            End If
            Parent_pnl.Range = TXT_Strain_In_Max_user_range.Text.Trim
            Global_variables.D5264S.ConfigInfo.In_Max_Range.value = CInt(TXT_Strain_In_Max_user_range.Text)
            Global_variables.D5264S.ConfigInfo.In_Min_Range.value = Global_variables.D5264S.ConfigInfo.In_Max_Range.value * -1
            Global_variables.D5264S.ConfigInfo.In_Max_Range.WriteToSerial()
            Global_variables.D5264S.ConfigInfo.In_Min_Range.WriteToSerial()

            If Reference_acquiring("Set input reference before proceeding." & vbCrLf & "Press OK button to continue.", True, vbTab & vbTab & "Reference strain (Div) :") = False Then Exit Sub

            Parent_pnl.TmStartStop()
            Global_variables.D5264S.CalibInfo.WriteIN()
            Parent_pnl.ModuleEepromStore()
            Parent_pnl.ReadFromSerial()
            Parent_pnl.VarsToScreen()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Dim MsgBanner As String = "D5264S Reference acquiring procedure"
            Dim MsgInfo As String = "Calibration written successfully." & vbCrLf & "Press OK button to continue."
            Dim rep As MsgBoxResult = MsgBox(MsgInfo, MsgBoxStyle.OkCancel, MsgBanner)
        End If

    End Sub

    Private Sub BTN_BACK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_BACK.Click
        ' Only hides the panel, which keeps its parent and field values for the next time it is
        ' shown.
        Me.Visible = False
    End Sub
End Class
