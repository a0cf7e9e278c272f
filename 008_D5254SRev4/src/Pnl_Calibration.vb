' Runs a two-point calibration of an input and of a current output on the device reached through
' D5254S, working from a panel of text boxes. Each point is sent with WriteToSerial on the D5254S
' CalibInfo, ConfigInfo and DebugInfo objects. An input run writes default points and sets the
' input type. It then has the operator apply a known current or voltage, averages the reading and
' stores it as the low and then the high measured point. An output run forces the output to a low
' and then a high level and opens a DBOX_Calibration dialog for each level before writing the
' measured text boxes. The object set through _Parent must be assigned before any run, because its
' timer, EEPROM store and read-back methods are called late-bound.
Imports CommonDll

Public Class Pnl_Calibration

    'Costanti calibrazione
    Private Const IN_I_Low As Long = 4000
    Private Const IN_I_High As Long = 20000
    Private Const IN_VH_Low As Long = 0
    Private Const IN_VH_High As Long = 100000
    Private Const OUT_Low As Long = 40000
    Private Const OUT_High As Long = 200000
    'Proprieta' preservate del modulo
    Private IN_I_Frc_Low As Long
    ''' <summary>
    ''' Each Frc and Meas field mirrors one text box. The matching property setter copies the field
    ''' to its box, and Refresh_value copies the boxes back into the fields.
    ''' </summary>
    Private IN_I_Frc_High As Long
    Private IN_VH_Frc_Low As Long
    Private IN_VH_Frc_High As Long
    Private IN_I_Meas_Low As Long
    Private IN_I_Meas_High As Long
    Private IN_VL_Meas_Low As Long
    Private IN_VL_Meas_High As Long
    Private IN_VH_Meas_Low As Long
    Private IN_VH_Meas_High As Long
    Private OUT_Meas_Low As Long
    Private OUT_Meas_High As Long
    Private OUT_Frc_Low As Long
    Private OUT_Frc_High As Long
    ''' <summary>
    ''' Holds the latest averaged input reading. The getter of _In_Value overwrites it on every
    ''' read, and the calibration steps use this field afterwards instead of sampling again.
    ''' </summary>
    Private In_MeasuredValue As Long
    'Definizione degli Enumerativi che caratterizzano la sequenza di passi 
    Enum Calibration_step
        ''' <summary>
        ''' Initialization shares the case of the first point in both calibration functions. It
        ''' writes the defaults and then also captures the low point. A retry passes the point
        ''' member itself, so the defaults are not rewritten.
        ''' </summary>
        Initialization
        Current_4mA
        Current_20mA
        Voltage_0V
        Voltage_12V
    End Enum
    'Proprieta'
    Private Parent_pnl As Object = Nothing
#Region "Parch"
    Sub delme()
        Dim p As Integer
        p = 0
    End Sub
#End Region
#Region "PROPRIETA' DEL MODULO"
    'Definizione proprieta' del modulo e gestione della didascalia dei controlli
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            ' Assigning a parent only repaints the panel; no text box is reloaded here.
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property
    '
    'Valore Input di Corrente 1 ( Forzato e Misurato)
    Public Property _IN_I_Meas_Low() As Long
        Get
            Return IN_I_Meas_Low
        End Get
        Set(ByVal value As Long)
            ' Each setter stores the value, shows it in its text box through an implicit
            ' Long-to-String conversion and repaints. Every Frc and Meas property below follows
            ' the same pattern, which keeps field and box in step.
            IN_I_Meas_Low = value
            TXT_IN_I_1st_MEAS.Text = IN_I_Meas_Low
            Me.Refresh()
        End Set
    End Property
    Public Property _IN_I_Meas_High() As Long
        Get
            Return IN_I_Meas_High
        End Get
        Set(ByVal value As Long)
            IN_I_Meas_High = value
            TXT_IN_I_2nd_MEAS.Text = IN_I_Meas_High
            Me.Refresh()
        End Set
    End Property

    Public Property _IN_I_Frc_Low() As Long
        Get
            Return IN_I_Frc_Low
        End Get
        Set(ByVal value As Long)
            IN_I_Frc_Low = value
            TXT_IN_I_1st_FRC.Text = IN_I_Frc_Low
            Me.Refresh()
        End Set
    End Property
    Public Property _IN_I_Frc_High() As Long
        Get
            Return IN_I_Frc_High
        End Get
        Set(ByVal value As Long)
            IN_I_Frc_High = value
            TXT_IN_I_2nd_FRC.Text = IN_I_Frc_High
            Me.Refresh()
        End Set
    End Property
    Public Property _IN_VH_Meas_Low() As Long
        Get
            Return IN_VH_Meas_Low
        End Get
        Set(ByVal value As Long)
            IN_VH_Meas_Low = value
            TXT_IN_VH_1st_MEAS.Text = IN_VH_Meas_Low
            Me.Refresh()
        End Set
    End Property
    Public Property _IN_VH_Meas_High() As Long
        Get
            Return IN_VH_Meas_High
        End Get
        Set(ByVal value As Long)
            IN_VH_Meas_High = value
            TXT_IN_VH_2nd_MEAS.Text = IN_VH_Meas_High
            Me.Refresh()
        End Set
    End Property
    Public Property _IN_VH_Frc_Low() As Long
        Get
            Return IN_VH_Frc_Low
        End Get
        Set(ByVal value As Long)
            IN_VH_Frc_Low = value
            TXT_IN_VH_1st_FRC.Text = IN_VH_Frc_Low
            Me.Refresh()
        End Set
    End Property
    Public Property _IN_VH_Frc_High() As Long
        Get
            Return IN_VH_Frc_High
        End Get
        Set(ByVal value As Long)
            IN_VH_Frc_High = value
            TXT_IN_VH_2nd_FRC.Text = IN_VH_Frc_High
            Me.Refresh()
        End Set
    End Property
    Public Property _OUT_Meas_Low() As Long
        Get
            Return OUT_Meas_Low
        End Get
        Set(ByVal value As Long)
            OUT_Meas_Low = value
            TXT_OUT_1st_MEAS.Text = OUT_Meas_Low
            Me.Refresh()
        End Set
    End Property
    Public Property _OUT_Meas_High() As Long
        Get
            Return OUT_Meas_High
        End Get
        Set(ByVal value As Long)
            OUT_Meas_High = value
            TXT_OUT_2nd_MEAS.Text = OUT_Meas_High
            Me.Refresh()
        End Set
    End Property
    Public Property _OUT_Frc_Low() As Long
        Get
            Return OUT_Frc_Low
        End Get
        Set(ByVal value As Long)
            OUT_Frc_Low = value
            TXT_OUT_1st_FRC.Text = OUT_Frc_Low
            Me.Refresh()
        End Set
    End Property
    Public Property _OUT_Frc_High() As Long
        Get
            Return OUT_Frc_High
        End Get
        Set(ByVal value As Long)
            OUT_Frc_High = value
            TXT_OUT_2nd_FRC.Text = OUT_Frc_High
            Me.Refresh()
        End Set
    End Property
    Public Property _In_Value() As Integer
        Get
            Dim CurrentValue As Integer = 0
            For i As UShort = 0 To 19
                CurrentValue = CurrentValue + CalibInputValue
            Next
            ' Each read of _In_Value samples CalibInputValue 20 times and returns the average, so
            ' callers read it once and then use In_MeasuredValue for the check, the display and
            ' the write. The division yields a Double that is rounded when stored in the Long, e.g.
            ' a sum of 80015 gives 4000.75, stored as 4001.
            In_MeasuredValue = CurrentValue / 20
            Return In_MeasuredValue
        End Get
        Set(ByVal value As Integer)
            ' Setting stores the value only; no text box and nothing on the device changes.
            In_MeasuredValue = value
        End Set
    End Property

#End Region
    'Iniziallizza le proprita con i valori contenuti nelle maschere
    Public Sub Refresh_value()
        'LETTURA VALORI IN INGRESSO
        IN_I_Meas_Low = TXT_IN_I_1st_MEAS.Text
        ' Text is converted to Long implicitly, so an empty or non-numeric box throws
        ' InvalidCastException part way through. The fields assigned before that box keep their
        ' new values.
        IN_VH_Frc_High = TXT_IN_VH_2nd_FRC.Text
        IN_VH_Frc_Low = TXT_IN_VH_1st_FRC.Text
        IN_I_Meas_High = TXT_IN_I_2nd_MEAS.Text
        IN_I_Frc_Low = TXT_IN_I_1st_FRC.Text
        IN_I_Frc_High = TXT_IN_I_2nd_FRC.Text

        IN_VH_Meas_Low = TXT_IN_VH_1st_MEAS.Text
        IN_VH_Meas_High = TXT_IN_VH_2nd_MEAS.Text
        'Lettura valori in uscita
        OUT_Meas_Low = TXT_OUT_1st_MEAS.Text
        OUT_Meas_High = TXT_OUT_2nd_MEAS.Text
        OUT_Frc_Low = TXT_OUT_1st_FRC.Text
        OUT_Frc_High = TXT_OUT_2nd_FRC.Text
    End Sub
#Region "Gestione della Maschera d'Ingresso"
    'MASCHERA INPUT
    Private Sub RB_VoltageHigh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Voltage.CheckedChanged
        ' Runs on every change of RB_Voltage, checked or unchecked, and always enables the
        ' high-voltage group and disables the current group. RB_Current's handler sets the
        ' opposite pair.
        Object_enabled_disabled(True, False)
    End Sub
    Private Sub RB_Current_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Current.CheckedChanged
        Object_enabled_disabled(False, True)
    End Sub

    Private Sub Object_enabled_disabled(ByVal Voltage As Boolean, ByVal I As Boolean)
        GB_HighVoltage.Enabled = Voltage
        GB_Current.Enabled = I
    End Sub
    Private Sub BT_Input_calibration_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles BT_Input_calibration.Click
        IN_Calibration()
    End Sub
    Friend Sub IN_Calibration()
        ' Each branch stops at the first step that returns False, which happens when the operator
        ' cancels, so a cancelled run also skips the EEPROM store and the read-back.
        ' Initialization already captures the low point, so only the high point needs a second
        ' call.
        If RB_Current.Checked Then
            If Not CurrentCalibration(Calibration_step.Initialization) Then Exit Sub
            If Not CurrentCalibration(Calibration_step.Current_20mA) Then Exit Sub
        End If
        If RB_Voltage.Checked Then
            If Not VoltageCalibration(Calibration_step.Initialization) Then Exit Sub
            If Not VoltageCalibration(Calibration_step.Voltage_12V) Then Exit Sub
        End If
        ' A failed store is only reported; the read-back runs either way.
        If Not Parent_pnl.ModuleEepromStore Then ASCII.MsgError("Communication Error")
        Parent_pnl.Read_Calibration_parameters()
    End Sub
    Private Function CurrentCalibration(ByVal Stp As Calibration_step) As Boolean
        If Stp = Calibration_step.Initialization Then
            ' Both current points are reset to equal expected and measured defaults, 4000 and
            ' 20000. The input type is then set to current and the parent reads the calibration
            ' parameters back, all before anything is measured.
            Parent_pnl.Timerstart()
            D5254S.CalibInfo.IN_I_FIRST_EXP.FromStringFormat(IN_I_Low, 1, 0)
            D5254S.CalibInfo.IN_I_FIRST_MEAS.FromStringFormat(IN_I_Low, 1, 0)
            D5254S.CalibInfo.IN_I_SECOND_MEAS.FromStringFormat(IN_I_High, 1, 0)
            D5254S.CalibInfo.IN_I_SECOND_EXP.FromStringFormat(IN_I_High, 1, 0)
            D5254S.CalibInfo.IN_I_FIRST_EXP.WriteToSerial()
            D5254S.CalibInfo.IN_I_FIRST_MEAS.WriteToSerial()
            D5254S.CalibInfo.IN_I_SECOND_EXP.WriteToSerial()
            D5254S.CalibInfo.IN_I_SECOND_MEAS.WriteToSerial()
            D5254S.ConfigInfo.INPUT_TYPE.value = 0 'current
            D5254S.ConfigInfo.INPUT_TYPE.WriteToSerial()
            Parent_pnl.Read_Calibration_parameters()
        End If
        Select Case Stp
            Case Calibration_step.Initialization, Calibration_step.Current_4mA
                ' The prompt shows the forced text divided by 10000 and rounded by CLng, so a text
                ' of 40000 shows 4 mA. CLng rounds halves to even, so 45000 also shows 4.
                Go = MsgBox("Forzare in ingresso tramite un calibratore una corrente di " & CLng(TXT_IN_I_1st_FRC.Text.Trim() / 10000) & " mA" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkCancel, "Input calibration - 4mA-")
                If Go = MsgBoxResult.Cancel Then
                    Return 0
                End If
                ' The left operand reads _In_Value, which samples and stores the average, and the
                ' right operand compares that stored In_MeasuredValue. Or evaluates left to right,
                ' so swapping the operands would test the previous reading. With a forced text of
                ' 4000, averages from 3700 to 4300 pass.
                If _In_Value < CLng(TXT_IN_I_1st_FRC.Text.Trim()) - 300 Or _
                    In_MeasuredValue > CLng(TXT_IN_I_1st_FRC.Text.Trim()) + 300 Then
                    MsgBox("Verificare il valore impostato sul calibratore" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkOnly, "Input calibration - 4mA-")
                    ' A bad reading retries only the 4 mA point. Each retry nests another call,
                    ' and its result is returned unchanged.
                    Return CurrentCalibration(Calibration_step.Current_4mA)
                End If
                ' The accepted average goes to the text box and is written to the device as the
                ' first measured point.
                TXT_IN_I_1st_MEAS.Text = In_MeasuredValue
                D5254S.CalibInfo.IN_I_FIRST_MEAS.value = In_MeasuredValue
                D5254S.CalibInfo.IN_I_FIRST_MEAS.WriteToSerial()
            Case Calibration_step.Current_20mA
                Go = MsgBox("Forzare in ingresso tramite un calibratore una corrente di " & CLng(TXT_IN_I_2nd_FRC.Text.Trim() / 10000) & " mA" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkCancel, "Input calibration - 20mA-")
                ' Go = 2 is the same Cancel test as above, since MsgBoxResult.Cancel equals 2.
                If Go = 2 Then
                    Return 0
                End If
                ' The high point has a wider window of ±1500, so with a forced text of 20000,
                ' averages from 18500 to 21500 pass.
                If _In_Value < CLng(TXT_IN_I_2nd_FRC.Text.Trim()) - 1500 Or _
                            In_MeasuredValue > CLng(TXT_IN_I_2nd_FRC.Text.Trim()) + 1500 Then
                    MsgBox("Verificare il valore impostato sul calibratore" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkOnly, "Input calibration - 20mA-")
                    Return CurrentCalibration(Calibration_step.Current_20mA)
                End If
                TXT_IN_I_2nd_MEAS.Text = In_MeasuredValue
                D5254S.CalibInfo.IN_I_SECOND_MEAS.value = In_MeasuredValue
                D5254S.CalibInfo.IN_I_SECOND_MEAS.WriteToSerial()
        End Select
        ' The Boolean result is converted from an integer: 1 becomes True, and the earlier 0
        ' becomes False.
        Return 1
    End Function
    Private Function VoltageCalibration(ByVal Stp As Calibration_step) As Boolean
        If Stp = Calibration_step.Initialization Then
            ' Follows the same sequence as CurrentCalibration but for the high-voltage points,
            ' with defaults 0 and 100000, the other FromStringFormat arguments and input type 1.
            Parent_pnl.Timerstart()
            D5254S.CalibInfo.IN_VH_FIRST_EXP.FromStringFormat(IN_VH_Low, 0, 0)
            D5254S.CalibInfo.IN_VH_FIRST_MEAS.FromStringFormat(IN_VH_Low, 0, 0)
            D5254S.CalibInfo.IN_VH_SECOND_EXP.FromStringFormat(IN_VH_High, 0, 0)
            D5254S.CalibInfo.IN_VH_SECOND_MEAS.FromStringFormat(IN_VH_High, 0, 0)
            D5254S.CalibInfo.IN_VH_FIRST_EXP.WriteToSerial()
            D5254S.CalibInfo.IN_VH_FIRST_MEAS.WriteToSerial()
            D5254S.CalibInfo.IN_VH_SECOND_EXP.WriteToSerial()
            D5254S.CalibInfo.IN_VH_SECOND_MEAS.WriteToSerial()
            D5254S.ConfigInfo.INPUT_TYPE.value = 1 'Voltage
            D5254S.ConfigInfo.INPUT_TYPE.WriteToSerial()
            Parent_pnl.Read_Calibration_parameters()
        End If
        Select Case Stp
            Case Calibration_step.Initialization, Calibration_step.Voltage_0V
                Go = MsgBox("Forzare in ingresso tramite un calibratore una tensione di " & CLng(TXT_IN_VH_1st_FRC.Text.Trim() / 10000) & " V" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkCancel, "Input calibration - 0V-")
                If Go = MsgBoxResult.Cancel Then
                    Return 0
                End If
                ' The windows here are ±30 for the low point and ±1000 for the high point. With a
                ' forced text of 0, averages from -30 to 30 pass.
                If _In_Value < CLng(TXT_IN_VH_1st_FRC.Text.Trim) - 30 Or _
                   In_MeasuredValue > CLng(TXT_IN_VH_1st_FRC.Text.Trim()) + 30 Then
                    MsgBox("Verificare il valore impostato sul calibratore" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkOnly, "Input calibration - 0V-")
                    Return VoltageCalibration(Calibration_step.Voltage_0V)
                End If
                TXT_IN_VH_1st_MEAS.Text = In_MeasuredValue
                D5254S.CalibInfo.IN_VH_FIRST_MEAS.value = In_MeasuredValue
                D5254S.CalibInfo.IN_VH_FIRST_MEAS.WriteToSerial()
            Case Calibration_step.Voltage_12V
                Go = MsgBox("Forzare in ingresso tramite un calibratore una tensione di " & CLng(TXT_IN_VH_2nd_FRC.Text.Trim() / 10000) & " V" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkCancel, "Input calibration - 10V-")
                If Go = MsgBoxResult.Cancel Then
                    Return 0
                End If
                ' With a forced text of 100000, averages from 99000 to 101000 pass; otherwise only
                ' this point is retried.
                If _In_Value < CLng(TXT_IN_VH_2nd_FRC.Text.Trim) - 1000 Or _
                                        In_MeasuredValue > CLng(TXT_IN_VH_2nd_FRC.Text.Trim()) + 1000 Then
                    MsgBox("Verificare il valore impostato sul calibratore" & ControlChars.NewLine & "Premere Ok per proseguire", MsgBoxStyle.OkOnly, "Input calibration - 10V-")
                    Return VoltageCalibration(Calibration_step.Voltage_12V)
                End If
                TXT_IN_VH_2nd_MEAS.Text = In_MeasuredValue
                D5254S.CalibInfo.IN_VH_SECOND_MEAS.value = In_MeasuredValue
                D5254S.CalibInfo.IN_VH_SECOND_MEAS.WriteToSerial()
        End Select
        Return 1
    End Function

#End Region 'MASCHERA INPUT
#Region "Gestione della Maschera d'Uscita"
    'MASCHERA USCITA
    Private Sub BT_Output_calibration_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles BT_Output_calibration.Click
        Ouput_Calibration()
    End Sub
    Friend Sub Ouput_Calibration()
        ' The 4 mA step leaves output forcing switched on, and the 20 mA step relies on that and
        ' switches it off, so the two steps must run in this order.
        OUT_Calibration_4mA()
        OUT_Calibration_20mA()
        Parent_pnl.Read_Calibration_parameters()
    End Sub
    Private Sub OUT_Calibration_4mA()
        Dim CalibOutDlg As New DBOX_Calibration
        Parent_pnl.Timerstart()
        ' The switch value is only set here. It is written after the defaults, the store and the
        ' forced value, so the level is already OUT_Low when forcing is written.
        D5254S.DebugInfo.OUT_FORCE_SWITCH.value = 1
        D5254S.DebugInfo.OUT_FORCED_VALUE.FromStringFormat(OUT_Low, 0, 0)
        ' The output points are reset to equal expected and measured defaults, 40000 and 200000,
        ' before any measurement.
        D5254S.CalibInfo.OUT_I_FIRST_EXP.FromStringFormat(OUT_Low, 0, 0)
        D5254S.CalibInfo.OUT_I_FIRST_MEAS.FromStringFormat(OUT_Low, 0, 0)
        D5254S.CalibInfo.OUT_I_SECOND_EXP.FromStringFormat(OUT_High, 0, 0)
        D5254S.CalibInfo.OUT_I_SECOND_MEAS.FromStringFormat(OUT_High, 0, 0)

        D5254S.CalibInfo.OUT_I_FIRST_EXP.WriteToSerial()
        D5254S.CalibInfo.OUT_I_FIRST_MEAS.WriteToSerial()
        D5254S.CalibInfo.OUT_I_SECOND_EXP.WriteToSerial()
        D5254S.CalibInfo.OUT_I_SECOND_MEAS.WriteToSerial()
        ' This store happens before the forced value and the switch are written, and a failure is
        ' only reported.
        If Not Parent_pnl.ModuleEepromStore Then ASCII.MsgError("Communication Error")
        D5254S.DebugInfo.OUT_FORCED_VALUE.WriteToSerial()
        D5254S.DebugInfo.OUT_FORCE_SWITCH.WriteToSerial()
        TXT_OUT_1st_FRC.Text = OUT_Low
        CalibOutDlg._Parent = Me
        CalibOutDlg._FrcValue = DBOX_Calibration.Out_calibration._4_mA
        CalibOutDlg.Text = "Output calibration -4mA-"
        ' ShowDialog blocks until the dialog closes. Its result is not checked, so the run
        ' continues however the dialog was closed.
        CalibOutDlg.ShowDialog()
    End Sub
    Private Sub OUT_Calibration_20mA()
        Dim CalibOutDlg As New DBOX_Calibration
        ' The switch is not written again here; it is still on from the 4 mA step, so only the
        ' forced level changes, to OUT_High.
        D5254S.DebugInfo.OUT_FORCED_VALUE.FromStringFormat(OUT_High, 0, 0)
        D5254S.DebugInfo.OUT_FORCED_VALUE.WriteToSerial()
        CalibOutDlg._Parent = Me
        CalibOutDlg._FrcValue = DBOX_Calibration.Out_calibration._20_mA
        CalibOutDlg.Text = "Output calibration -20mA-"
        CalibOutDlg.ShowDialog()
        ' The measured points come from the text boxes as they stand after both dialogs. Forcing
        ' is then switched off and the result is stored.
        WriteOutputCalibration()
        D5254S.DebugInfo.OUT_FORCE_SWITCH.value = 0
        D5254S.DebugInfo.OUT_FORCE_SWITCH.WriteToSerial()
        If Not Parent_pnl.ModuleEepromStore Then ASCII.MsgError("Communication Error")
    End Sub

    Private Sub WriteOutputCalibration()
        ' Both measured output points are passed to FromStringFormat from the trimmed text box
        ' contents. The expected points keep the defaults written by the 4 mA step.
        D5254S.CalibInfo.OUT_I_FIRST_MEAS.FromStringFormat((TXT_OUT_1st_MEAS.Text.Trim()), 0, 0)
        D5254S.CalibInfo.OUT_I_SECOND_MEAS.FromStringFormat(TXT_OUT_2nd_MEAS.Text.Trim(), 0, 0)
        D5254S.CalibInfo.OUT_I_FIRST_MEAS.WriteToSerial()
        D5254S.CalibInfo.OUT_I_SECOND_MEAS.WriteToSerial()
    End Sub
#End Region 'MASCHERA USCITA
End Class
