' Runs the zero and reference calibration of a D5264S strain input from a panel whose host object
' is supplied through _Parent. Each button handler checks the Modbus port and reads the
' calibration block. It then writes the user's maximum range as a symmetric min/max configuration
' and runs Zero_acquiring or Reference_acquiring. Those write expected/measured pairs and average
' live readings through Samples_acquiring. The handlers then write the calibration and EEPROM
' store and ask the parent to reread and redisplay; Parent_pnl supplies Range, the timer and
' display fields to every step.
Imports System.Threading
Imports CommonDll

Public Class Pnl_strain_calibration

    ''' <summary>
    ''' Typed Object, so every member used on it is late-bound and resolved only at run time;
    ''' _Parent must be set before any handler or _load runs.
    ''' </summary>
    Dim Parent_pnl As Object = Nothing
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get

        Set(ByVal value As Object)
            Parent_pnl = value
            ' Redraws the panel once a new host is attached.
            Me.Refresh()
        End Set
    End Property



    Public Sub _load()

        TXT_Strain_In_Max_user_range.Text = D5264S.ConfigInfo.In_Max_Range.value
        ' Converts the stored reference from device counts back to divisions, e.g. 262143 counts
        ' with a 100000 range gives about 49999.9, shown as 50000.
        TXT__Strain_Reference.Text = CInt(D5264S.CalibInfo.In_Second_Exp.value * D5264S.ConfigInfo.In_Max_Range.value / 524287.0)
        Params.Field_initialization()


    End Sub

    '*******************************************************************************
    '* 5264S Reference acquiring procedure
    '* 
    Private Function Reference_acquiring(ByVal msgInfo As String, ByVal User As Boolean, ByVal _msg As String) As Boolean
        ' Using disposes the dialog on every return path, including the early False returns.
        Using MyReference As New ReferenceCalib
        MyReference.MainForm = Parent_pnl

        ' Without user input the dialog only confirms, and the full-scale value 100000 is used
        ' below instead of a typed weight.
        If User = False Then
            MyReference.Lbl_Ref_Weight.Visible = False
            MyReference.Txt_Reference.Visible = False
            MyReference.Lbl_Info.Visible = False
        End If
        MyReference.Lbl_Ref_Weight.Text = _msg
        MyReference.ShowDialog()

        Select Case MyReference.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                If User = True Then Cursor.Current = Cursors.WaitCursor

                If User = True Then
                    ' Entries above 100000 divisions are rejected before any calibration value is
                    ' changed.
                    If CLng(MyReference.Output_Value()) > 100000 Then
                        MsgBox("Value out of range.Please verify then retry.", vbOK, "D5264S Reference")
                        Return False
                    Else
                        '---------------------------------------------------------------
                        D5264S.CalibInfo.In_Second_Exp.value = CInt((MyReference.Output_Value() / Parent_pnl.Range) * 524287.0)

                        ' The line above scales divisions to counts, e.g. 50000 on Range 100000
                        ' gives 262143.5, which CInt rounds to even, 262144; in unipolar mode a
                        ' negative result is made positive.
                        Select Case Params.InRange
                            Case Parameters.InputRange.Unpiolar
                                If D5264S.CalibInfo.In_Second_Exp.value < 0 Then D5264S.CalibInfo.In_Second_Exp.value *= -1
                            Case Else
                        End Select
                        '---------------------------------------------------------------
                    End If
                Else
                    ' With Range 100000 this is exactly 524287 counts, the full-scale figure also
                    ' used by _load.
                    D5264S.CalibInfo.In_Second_Exp.value = CInt((100000 / Parent_pnl.Range) * 524287.0)
                End If

                'WRITE REF IN CALIB PARAMETERS
                D5264S.CalibInfo.In_Second_Meas.value = D5264S.CalibInfo.In_Second_Exp.value
                ' Meas is set equal to Exp before both are written, so the device holds matching
                ' expected and measured values before sampling starts.
                D5264S.CalibInfo.In_Second_Exp.Write(1)
                D5264S.CalibInfo.In_Second_Meas.Write(1)

                ' The freshly averaged value is held only in memory at this point; the Write above
                ' sent the Exp value.
                D5264S.CalibInfo.In_Second_Meas.value = Samples_acquiring(50)
                ' Shows the averaged measurement on the parent so the user sees what will be
                ' stored by WriteIN in the caller.
                Parent_pnl.TXT_In_second_Meas.Text = D5264S.CalibInfo.In_Second_Meas.value

                'WRITE LAST UP-SCALE
                D5264S.ConfigInfo.In_Up_Scale.value = CInt(Parent_pnl.TXT_In_UpScale.Text)
                D5264S.ConfigInfo.In_Up_Scale.Write(1)
            ' Any other dialog result falls through and returns True like OK.
            Case System.Windows.Forms.DialogResult.Cancel
                Return False
        End Select
        Return True
        End Using
    End Function
    '* 5264S Zero acquiring procedure
    '*
    Private Function Zero_acquiring(ByVal msgInfo As String) As Boolean
        Dim Title As String
        Dim Response As MsgBoxResult
        Dim myVolt_meter As Long
        Dim Diflrs As Long

        Title = "D5264S Zero acquiring procedure"
        Response = MsgBox(msgInfo, vbOKOnly, Title)
        ' Keeps the previous zero measurement, loaded by CalibInfo.Read in the caller, before it
        ' is overwritten below.
        myVolt_meter = D5264S.CalibInfo.In_First_Meas.value
        Select Case Response

            Case vbOK
                Cursor.Current = Cursors.WaitCursor

                Parent_pnl.InputRange()
                D5264S.CalibInfo.In_First_Meas.value = D5264S.CalibInfo.In_First_Exp.value
                D5264S.CalibInfo.In_First_Exp.Write(1)
                D5264S.CalibInfo.In_First_Meas.Write(1)

                D5264S.CalibInfo.In_First_Meas.value = Samples_acquiring(50)
                Parent_pnl.TXT_In_first_Meas.Text = D5264S.CalibInfo.In_First_Meas.value

                'UPDATE S_calib
                Diflrs = myVolt_meter - D5264S.CalibInfo.In_First_Meas.value
                ' Shifts the reference measurement by the same amount the zero moved, keeping the
                ' span between them; e.g. old zero 1200, new 1000 gives Diflrs 200, so Second_Meas
                ' drops by 200.
                D5264S.CalibInfo.In_Second_Meas.value -= Diflrs

                D5264S.CalibInfo.In_Second_Meas.Write(1)
            Case vbCancel
                Return False
        End Select
        Return True
    End Function
    '*******************************************************************************
    '* 5264S samples acquiring procedure
    '*
    Private Function Samples_acquiring(ByVal Nsamples As UInt16) As Integer
        Dim i As Short
        Dim myVolt_meter As Integer
        'CLEAR BUFFER
        myVolt_meter = 0
        'GET SAMPLES
        For i = 0 To Nsamples - 1
            ' One read per sample with a 100 ms pause, so 50 samples block the UI thread for about
            ' five seconds; the Integer sum is divided with truncation, and a count of zero would
            ' divide by zero.
            D5264S.InputInfo.Input_Value.Read(1)
            myVolt_meter += D5264S.InputInfo.Input_Value.value
            Thread.Sleep(100)
        Next
        'AVERAGE
        Return (myVolt_meter \ Nsamples)
    End Function
    Private Sub Btn_Aquire_Zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Aquire_Zero.Click

        Dim FormComSetup As New FormComSetup
        Dim Msg_Info, Title As String

        Dim Response As MsgBoxResult
        ' Stops before any device access if the serial port cannot be opened.
        If FormComSetup.ModBus_InitializeComPort(0) = False Then
            MsgBox("Please connect module before proceeding", vbOKOnly, "D5264S")
            Exit Sub
        End If
        ' Starts the parent's polling timer if it was stopped.
        If Not Parent_pnl.D5264S_Timer.Enabled Then Parent_pnl.D5264S_Timer.Enabled = True

        ' READ EEPROM
        D5264S.CalibInfo.Read()

        'Set MAX
        Parent_pnl.Range = TXT_Strain_In_Max_user_range.Text.Trim
        D5264S.ConfigInfo.In_Max_Range.value = CInt(TXT_Strain_In_Max_user_range.Text)
        ' The range is made symmetric, e.g. 100000 gives a minimum of -100000.
        D5264S.ConfigInfo.In_Min_Range.value = D5264S.ConfigInfo.In_Max_Range.value * -1

        D5264S.ConfigInfo.Write()


        'Set REF



        Msg_Info = "Apply no strain before proceeding." & vbNewLine &
            "Press OK button to continue."
        ' If zeroing is abandoned, the range configuration above has already been written but no
        ' calibration or EEPROM store follows.
        If Zero_acquiring(Msg_Info) = False Then Exit Sub
        Parent_pnl.TmStartStop()

        'WRITE REF IN CALIB PARAMET

        D5264S.CalibInfo.WriteIN()

        ' Commits the calibration written by WriteIN to EEPROM; the parent then rereads everything
        ' so the screen matches the device.
        D5264S.EepromStore.Write()

        Parent_pnl.ReadFromSerial()
        Parent_pnl.VarsToScreen()

        Cursor.Current = Cursors.Default
        Title = "D5264S Zero acquiring procedure"
        Msg_Info = "Calibration written successfully." & vbNewLine &
     "Press OK button to continue."

        Response = MsgBox(Msg_Info, vbOKCancel, Title)

    End Sub

    Private Sub BTN_Aquire_Reference_Click(sender As Object, e As EventArgs) Handles BTN_Aquire_Reference.Click
        Dim FormComSetup As New FormComSetup
        Dim Msg_Info, Title As String
        Dim Response As MsgBoxResult

        If FormComSetup.ModBus_InitializeComPort(0) = False Then
            MsgBox("Please connect module before proceeding", vbOKOnly, "D5264S")
            Exit Sub
        End If
        Parent_pnl.FieldUpdating("MaxDivision", TXT_Strain_In_Max_user_range, False)
        ' A zero range is rejected because Reference_acquiring divides by Range.
        If CLng(TXT_Strain_In_Max_user_range.Text) = 0 Then
            MsgBox("Please enter a valid maximum range.", vbOKOnly, "D5264S")
            Exit Sub
        End If

        If Not Parent_pnl.D5264S_Timer.Enabled Then Parent_pnl.D5264S_Timer.Enabled = True

        ' READ EEPROM
        D5264S.CalibInfo.Read()

        'Set MAX
        Parent_pnl.Range = TXT_Strain_In_Max_user_range.Text.Trim
        D5264S.ConfigInfo.In_Max_Range.value = CInt(TXT_Strain_In_Max_user_range.Text)
        D5264S.ConfigInfo.In_Min_Range.value = D5264S.ConfigInfo.In_Max_Range.value * -1

        D5264S.ConfigInfo.Write()


        'Set REF

        If (Reference_acquiring("Set input reference before proceeding." & vbNewLine &
                "Press OK button to continue.", True, "Reference strain (Div) :") = False) Then Exit Sub

        Parent_pnl.TmStartStop()


        'WRITE REF IN CALIB PARAMET
        D5264S.CalibInfo.WriteIN()

        'WRITE LAST UP-SCALE
        Parent_pnl.TXT_In_UpScale.Text = TXT_Strain_In_Max_user_range.Text.Trim
        ' Stores the maximum range as the last up-scale, replacing the value Reference_acquiring
        ' wrote from the parent field.
        D5264S.ConfigInfo.In_Up_Scale.value = CInt(Parent_pnl.TXT_In_UpScale.Text)
        D5264S.ConfigInfo.In_Up_Scale.Write(1)

        D5264S.EepromStore.Write()

        Parent_pnl.ReadFromSerial()
        Parent_pnl.VarsToScreen()

        Cursor.Current = Cursors.Default
        Title = "D5264S Reference acquiring procedure"
        Msg_Info = "Calibration written successfully." & vbNewLine &
     "Press OK button to continue."

        Response = MsgBox(Msg_Info, vbOKCancel, Title)

    End Sub

    Private Sub BTN_BACK_Click(sender As Object, e As EventArgs) Handles BTN_BACK.Click
        ' Only hides the panel; the parent keeps the instance and its field values.
        Me.Visible = False
    End Sub


    Private Sub Txt_Reference_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Strain_In_Max_user_range.MouseEnter
        Parent_pnl.ToolTip_Msg("MaxDivision", TXT_Strain_In_Max_user_range, False)
    End Sub

    Private Sub Txt_Reference_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXT_Strain_In_Max_user_range.LostFocus

        Parent_pnl.FieldUpdating("UserDivision", TXT_Strain_In_Max_user_range, False)
        ' Mirrors the edited range into the parent's up-scale and range fields, which
        ' Reference_acquiring later reads.
        Parent_pnl.TXT_In_UpScale.Text = TXT_Strain_In_Max_user_range.Text
        Parent_pnl.TXT_In_Max_user_range.Text = TXT_Strain_In_Max_user_range.Text


    End Sub
End Class
