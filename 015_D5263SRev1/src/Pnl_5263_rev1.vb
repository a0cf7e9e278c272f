' Operator panel for a D5263S module. It reads the module's configuration and calibration into
' shared model objects, shows them in text boxes, writes edits back over the serial link and
' stores them to EEPROM, and saves or loads the configuration as a binary file. A timer polls the
' module once per tick, keeps running averages of the input and output readings, and in debug mode
' pushes forced switch states to the module. Guided procedures acquire input zero and reference
' points and store output calibration points. Configuration state lives in
' Global_variables.D5263S, so screen-to-model and model-to-screen copies must run before writes
' and after reads.
Imports CommonDll

Partial Public Class Pnl_5263_Rev1
    Private Chart_Interval As UInt32 = 180
    Private MaxValue As Integer = Integer.MinValue
    Private MinValue As Integer = Integer.MaxValue
    Private ScanRate As Double = 0
    Private CurrentRow As Integer = 0
    Private RecordingTime As Double = 0
    Dim LoggerFileName As String = ""
    Dim CopyFile As Integer = 0
    Dim Rowcounter As Integer = 0
    Dim OpenMode As Integer = 0
    Dim RowToWriteOnFIle As Integer = 0
    Dim DataLoggerCounter As Integer = 0
    Dim Bin As Int16 = 0
    ''' <summary>
    ''' Averaging windows of 100 slots. During the first 100 samples each slot holds the running
    ''' mean up to that sample; after that, raw readings overwrite slots in rotation.
    ''' </summary>
    Dim IN_Avg_Vector(0 To 99) As Long
    Dim OUT_Avg_Vector(0 To 99) As Long
    ''' <summary>
    ''' Bits of the debug LED and contact switches sent to the module as Dbg_Switch: 1 main, 2 green
    ''' LED, 4 red LED, 8 fault on bus, 16 alarm contact.
    ''' </summary>
    Dim NSamples As UInt32 = 0
    Dim In_sum As Long = 0
    Dim Out_sum As Long = 0
    Dim IN_Sample As Long = 0
    Dim OUT_Sample As Long = 0
    Const Range As Long = 500000
    Const Reference As Long = 500000

    ''' <summary>
    ''' Rebuilt on every tick with three entries in this order: input user value, input average
    ''' text, output average text.
    ''' </summary>
    Dim MonitoredValues As New ArrayList
    Dim Serie As New DataVisualization.Charting.Series
    ''' <summary>
    ''' Declared As Object, so every MainForm call is late bound and resolved at run time; a member
    ''' the passed form lacks fails only when that call runs.
    ''' </summary>
    Dim MainForm As Object


    ''' <summary>
    ''' Clearing TabArrD5263S before hiding Tab_Debug puts the debug tab at index 0, which is the
    ''' index UnHideTabPageD5263S(0) needs to bring it back.
    ''' </summary>
    Private Sub Pnl_5294_Rev0_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Global_variables.Params.Field_initialization()

        MaxValue = Integer.MinValue
        MinValue = Integer.MaxValue

        Global_variables.TabArrD5263S.Clear()
        MainForm.SetStatusText("Data Editing")
        Call HideTabPageD5263S(Tab_Debug)

        Call DELME()

    End Sub

    ''' <summary>
    ''' The owning form is kept for status text, title, menu and waiting-panel calls made throughout
    ''' the panel.
    ''' </summary>
    Public Sub New(ByVal frm As Form)
        ' Chiamata richiesta da progettazione.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        MainForm = frm
    End Sub
#Region "User Role"
    ''' <summary>
    ''' Only SessionRoleEnum.User enables the debug, switch, ModBus and settings groups; None and
    ''' any role not listed in the Select leave Enable at its default of False.
    ''' </summary>
    Public Sub UserRole(ByVal role As General.SessionRoleEnum)
        Dim Enable As Boolean = False
        Select Case role
            Case General.SessionRoleEnum.None
                Enable = False
            Case General.SessionRoleEnum.User
                Enable = True
        End Select
        GB_Output_Debug.Enabled = Enable
        GB_Input_Debug.Enabled = Enable
        GB_Switches.Enabled = Enable
        GB_ModBus.Enabled = Enable
        GB_Settings.Enabled = Enable
        Me.Refresh()
    End Sub
#End Region
#Region "Timer Events Handling"
    ''' <summary>
    ''' Order matters: InputInfo and DebugInfo are read first so that the values added to
    ''' MonitoredValues and averaged come from this tick's reads.
    ''' </summary>
    Friend Sub On_Tick_Events()
        MonitoredValues.Clear()
        Global_variables.D5263S.InputInfo.Read()
        Global_variables.D5263S.DebugInfo.Read()
        MonitoredValues.Add(Global_variables.D5263S.InputInfo.Input_User_Value.value)
        IN_Average_session_value(Global_variables.D5263S.InputInfo.Input_Value.value)
        OUT_Average_session_value(Global_variables.D5263S.DebugInfo.Out_Virtual_Value.value)
        If General.DebugMode Then Debug_Params()
    End Sub
#End Region
#Region "Session value average"
    ''' <summary>
    ''' Counts samples from 1. For samples 1 to 100 it keeps a cumulative sum and shows sum \ count;
    ''' for example readings 10, 20, 30 give sums 10, 30, 60 and shown averages 10, 15, 20, with
    ''' those averages stored in slots 0 to 2. From sample 101 the window average over all 100 slots
    ''' is shown.
    ''' </summary>
    Private Sub IN_Average_session_value(ByVal Input As Long)
        IN_Sample += 1
        Select Case IN_Sample
            Case Is > 100
                ' In_sum is passed ByRef and is recomputed there as the total of all 100 slots.
                Call IN_Average_vector(IN_Sample, Input, In_sum)
                ' Count is 100, so this is the mean of the window, truncated by integer division.
                IN_AVG.Text = In_sum \ IN_Avg_Vector.Count
            Case Else
                In_sum += Input
                IN_Avg_Vector(IN_Sample - 1) = In_sum \ IN_Sample
                IN_AVG.Text = In_sum \ IN_Sample
        End Select
        MonitoredValues.Add(IN_AVG.Text)
    End Sub
    Private Sub OUT_Average_session_value(ByVal Input As Long)
        OUT_Sample += 1
        Select Case OUT_Sample
            Case Is > 100
                ' The helper rebuilds Out_sum as the total of all 100 slots before it is divided
                ' here.
                Call OUT_Average_vector(OUT_Sample, Input, Out_sum)
                OUT_AVG.Text = Out_sum \ OUT_Avg_Vector.Count
            Case Else
                Out_sum += Input
                OUT_Avg_Vector(OUT_Sample - 1) = Out_sum \ OUT_Sample
                OUT_AVG.Text = Out_sum \ OUT_Sample
        End Select
        MonitoredValues.Add(OUT_AVG.Text)
    End Sub

    ''' <summary>
    ''' Sample 101 lands in slot 1 (101 Mod 100) and sample 200 in slot 0, so the oldest slot is
    ''' replaced in turn. The full window is summed again on each call instead of being adjusted
    ''' incrementally.
    ''' </summary>
    Private Sub IN_Average_vector(ByVal N_of_sample As Long, ByVal Input As Long, ByRef Input_sum As Long)
        Input_sum = 0
        IN_Avg_Vector(N_of_sample Mod 100) = Input
        For k As Long = 0 To IN_Avg_Vector.Count - 1
            Input_sum += IN_Avg_Vector(k)
        Next
    End Sub
    ''' <summary>
    ''' Same slot rotation as IN_Average_vector. The sum is written to the Out_sum field, which is
    ''' also the variable the caller passes as Input_sum.
    ''' </summary>
    Private Sub OUT_Average_vector(ByVal N_of_sample As Long, ByVal Input As Long, ByRef Input_sum As Long)
        Out_sum = 0
        OUT_Avg_Vector(N_of_sample Mod 100) = Input
        For k As Long = 0 To OUT_Avg_Vector.Count - 1
            Out_sum += OUT_Avg_Vector(k)
        Next
    End Sub
#End Region

#Region "Debug"

    ''' <summary>
    ''' Runs on every tick in debug mode. It writes Bin into Dbg_Switch, then resends both force
    ''' switches from the checkbox states, so the checkboxes keep overriding the module's switches.
    ''' An Indeterminate checkbox leaves the previous switch value unchanged. The forced values
    ''' themselves go out only through the FORCE buttons.
    ''' </summary>
    Private Sub Debug_Params()
        Global_variables.D5263S.DebugInfo.Read()
        Global_variables.D5263S.DebugInfo.Dbg_Switch.value = Bin
        ' Writes the whole DebugInfo block after the fresh read, so only Dbg_Switch differs from
        ' what the module just reported.
        Global_variables.D5263S.DebugInfo.Write()
        If CBox_Output_Switch.CheckState = CheckState.Checked Then Global_variables.D5263S.DebugInfo.Out_Frc_Switch.value = 1
        If CBox_Output_Switch.CheckState = CheckState.Unchecked Then Global_variables.D5263S.DebugInfo.Out_Frc_Switch.value = 0
        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Write(1)
        If CBox_Input_Switch.CheckState = CheckState.Checked Then Global_variables.D5263S.DebugInfo.In_Frc_Switch.value = 1
        If CBox_Input_Switch.CheckState = CheckState.Unchecked Then Global_variables.D5263S.DebugInfo.In_Frc_Switch.value = 0
        Global_variables.D5263S.DebugInfo.In_Frc_Switch.Write(1)
        TXT_Output_Virtual_Value.Text = Global_variables.D5263S.DebugInfo.Out_Virtual_Value.value
        TXT_Input_Virtual_Value.Text = Global_variables.D5263S.InputInfo.Input_Value.value

        Txt_Modbus_error_counter.Text = Global_variables.D5263S.DebugInfo.ModBus_Error_Count.value

    End Sub


#End Region

#Region "Vars <> Screen"

    ''' <summary>
    ''' CInt throws on empty or non-numeric text, and it runs before any model field after the
    ''' failing one is assigned. Fields set earlier in the method stay changed.
    ''' </summary>
    Public Sub VarsFromScreen()

        Global_variables.D5263S.ConfigInfo.In_Down_Scale.value = CInt(TXT_In_DownScale.Text)
        Global_variables.D5263S.ConfigInfo.In_Up_Scale.value = CInt(TXT_In_UpScale.Text)
        Global_variables.D5263S.ConfigInfo.In_Max_Range.value = CInt(TXT_In_Max_user_range.Text)
        ' The minimum input range is not entered; it mirrors the maximum, so 1000 gives -1000.
        Global_variables.D5263S.ConfigInfo.In_Min_Range.value = Global_variables.D5263S.ConfigInfo.In_Max_Range.value * -1
        ' The conversion speed is stored as the combo box index, and VarsToScreen reads it back
        ' the same way.
        Global_variables.D5263S.ConfigInfo.In_Speed.value = CB_In_conversion_speed.SelectedIndex
        Global_variables.D5263S.ConfigInfo.Tag.value = TXT_Module_tag.Text.Trim

        Global_variables.D5263S.ConfigInfo.Output_Down_Scale.value = CInt(TXT_Out_DownScale.Text)
        Global_variables.D5263S.ConfigInfo.Output_Up_Scale.value = CInt(TXT_Out_UpScale.Text)
        Global_variables.D5263S.ConfigInfo.Output_Over_Range.value = CInt(TXT_Out_OverRange.Text)
        Global_variables.D5263S.ConfigInfo.Output_Under_Range.value = CInt(TXT_Out_UnderRange.Text)
        ' The output source switch is set to 5 on every copy, whatever the model held before.
        Global_variables.D5263S.ConfigInfo.Output_Source_Switch.value = 5

        CalibrationFromScreen()

    End Sub

    ''' <summary>
    ''' Field_initialization runs first so parameter limits are rebuilt before the screen shows
    ''' values. In_Min_Range has no box because it is derived from the maximum in VarsFromScreen.
    ''' </summary>
    Public Sub VarsToScreen()
        Call Global_variables.Params.Field_initialization()

        CB_In_conversion_speed.SelectedIndex = Global_variables.D5263S.ConfigInfo.In_Speed.value
        TXT_In_Max_user_range.Text = Global_variables.D5263S.ConfigInfo.In_Max_Range.value
        TXT_Module_tag.Text = Global_variables.D5263S.ConfigInfo.Tag.value

        TXT_Out_DownScale.Text = Global_variables.D5263S.ConfigInfo.Output_Down_Scale.value
        TXT_Out_UpScale.Text = Global_variables.D5263S.ConfigInfo.Output_Up_Scale.value

        TXT_Out_OverRange.Text = Global_variables.D5263S.ConfigInfo.Output_Over_Range.value
        TXT_Out_UnderRange.Text = Global_variables.D5263S.ConfigInfo.Output_Under_Range.value

        TXT_In_DownScale.Text = Global_variables.D5263S.ConfigInfo.In_Down_Scale.value
        TXT_In_UpScale.Text = Global_variables.D5263S.ConfigInfo.In_Up_Scale.value



        CalibrationToScreen()

    End Sub




    ''' <summary>
    ''' Calibration boxes are copied as trimmed text into the model values; converting them is left
    ''' to the value type.
    ''' </summary>
    Private Sub CalibrationFromScreen()
        Global_variables.D5263S.CalibInfo.In_First_Exp.value = TXT_In_first_Expected.Text.Trim
        Global_variables.D5263S.CalibInfo.In_First_Meas.value = TXT_In_first_Meas.Text.Trim
        Global_variables.D5263S.CalibInfo.In_Second_Exp.value = TXT_In_second_Expected.Text.Trim
        Global_variables.D5263S.CalibInfo.In_Second_Meas.value = TXT_In_second_Meas.Text.Trim

        Global_variables.D5263S.CalibInfo.Out_First_Exp.value = TXT_Out_first_Expected.Text.Trim
        Global_variables.D5263S.CalibInfo.Out_First_Meas.value = TXT_Out_first_Meas.Text.Trim
        Global_variables.D5263S.CalibInfo.Out_Second_Exp.value = TXT_Out_second_Expected.Text.Trim
        Global_variables.D5263S.CalibInfo.Out_Second_Meas.value = TXT_Out_second_Meas.Text.Trim

    End Sub
    Private Sub CalibrationToScreen()

        TXT_In_first_Expected.Text = Global_variables.D5263S.CalibInfo.In_First_Exp.value
        TXT_In_first_Meas.Text = Global_variables.D5263S.CalibInfo.In_First_Meas.value
        TXT_In_second_Expected.Text = Global_variables.D5263S.CalibInfo.In_Second_Exp.value
        TXT_In_second_Meas.Text = Global_variables.D5263S.CalibInfo.In_Second_Meas.value

        TXT_Out_first_Expected.Text = Global_variables.D5263S.CalibInfo.Out_First_Exp.value
        TXT_Out_first_Meas.Text = Global_variables.D5263S.CalibInfo.Out_First_Meas.value
        TXT_Out_second_Expected.Text = Global_variables.D5263S.CalibInfo.Out_Second_Exp.value
        TXT_Out_second_Meas.Text = Global_variables.D5263S.CalibInfo.Out_Second_Meas.value

    End Sub

#End Region

#Region "Timer"
    ''' <summary>
    ''' Clears the statistics and sample counters before toggling, so each Start begins new
    ''' 100-sample windows. Pressing the button while scanning also clears them and then stops the
    ''' timer.
    ''' </summary>
    Private Sub BT_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Start.Click

        MaxValue = Integer.MinValue
        MinValue = Integer.MaxValue
        NSamples = 0
        IN_Sample = 0
        OUT_Sample = 0
        In_sum = 0
        Out_sum = 0
        TmStartStop()

    End Sub

    ''' <summary>
    ''' Clears the dirty flag and file name before toggling. It opens the COM port only when no
    ''' module has been read yet, since ReadFromModule sets ReadModule.
    ''' </summary>
    Private Sub Timer_Start()
        General.AnyChange = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()

        If General.ReadModule = False Then
            Dim ComSetup As New FormComSetup
            ComSetup.ASCII_InitializeComPort()
        End If
        TmStartStop()
    End Sub
    ''' <summary>
    ''' One entry point for the Start/Stop button: the timer's Enabled flag decides which way to
    ''' switch.
    ''' </summary>
    Public Sub TmStartStop()
        If D5263S_Timer.Enabled = True Then
            TimerStop()
        Else
            TimerStart()
        End If
    End Sub

    ''' <summary>
    ''' The output force switch is cleared on the module first, so scanning never starts with a
    ''' forced output left over. If ModuleCheck fails, the method exits with the timer still off and
    ''' the button text unchanged.
    ''' </summary>
    Private Sub TimerStart()
        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.value = 0
        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Write(1)
        Serie.Points.Clear()
        If Not MainForm.ModuleCheck Then Exit Sub
        MainForm.ShowWaitingPanel(True)
        General.Star = False
        MainForm.UpdateTitle()
        ' Reloads configuration and calibration from the module, with the waiting panel shown,
        ' before polling starts.
        ReadFromModule()
        MainForm.ShowWaitingPanel(False)
        General.AnyChange = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        BT_Start.Text = "Stop"
        D5263S_Timer.Enabled = True
        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        MainForm.DisableMenu()
    End Sub

    ''' <summary>
    ''' UserRole is applied again so the group boxes follow the session role when scanning stops.
    ''' </summary>
    Public Sub TimerStop()
        D5263S_Timer.Enabled = False
        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()
        BT_Start.Text = "Start"
        UserRole(General.SessionRole)
    End Sub

    ''' <summary>
    ''' A failed input read stops polling, shows the error and lets the main form reset its panel.
    ''' On success On_Tick_Events reads InputInfo once more.
    ''' </summary>
    Private Sub D5263S_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles D5263S_Timer.Tick

        If Global_variables.D5263S.InputInfo.Read = False Then     'Call Input Data
            TimerStop()
            ASCII.MsgError(" Communication Error")
            MainForm.MainPanelSetup()
        Else
            On_Tick_Events()
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Hidden pages are appended to the shared TabArrD5263S list, so the order of Hide calls sets
    ''' the indexes UnHideTabPageD5263S expects.
    ''' </summary>
    Public Sub HideTabPageD5263S(ByVal tabPage As System.Windows.Forms.TabPage)
        Global_variables.Tab = tabPage
        Global_variables.TabArrD5263S.Add(Global_variables.Tab)
        TabControl1.TabPages.Remove(tabPage)
    End Sub
    ''' <summary>
    ''' ShowTab is an index into TabArrD5263S, not into TabControl1's current pages.
    ''' </summary>
    Public Sub UnHideTabPageD5263S(ByVal ShowTab As Integer)
        TabControl1.TabPages.Add(Global_variables.TabArrD5263S(ShowTab))
    End Sub


    ''' <summary>
    ''' With the box checked, the switch and the typed value are both sent; unchecked, only the
    ''' switch is cleared and the module keeps its last forced value.
    ''' </summary>
    Private Sub BTN_FORCE_Click(sender As System.Object, e As System.EventArgs) Handles BTN_OUT_FORCE.Click
        If CBox_Output_Switch.CheckState = CheckState.Checked Then
            Global_variables.D5263S.DebugInfo.Out_Frc_Switch.value = 1
            Global_variables.D5263S.DebugInfo.Out_Frc_Value.value = TXT_Output_forced_value.Text
            Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Write(1)
            Global_variables.D5263S.DebugInfo.Out_Frc_Value.Write(1)


        Else
            Global_variables.D5263S.DebugInfo.Out_Frc_Switch.value = 0
            Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Write(1)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the output force handler for the input channel: switch and value when checked,
    ''' switch only when unchecked.
    ''' </summary>
    Private Sub BTN_IN_FORCE_Click(sender As System.Object, e As System.EventArgs) Handles BTN_IN_FORCE.Click
        If CBox_Input_Switch.CheckState = CheckState.Checked Then
            Global_variables.D5263S.DebugInfo.In_Frc_Switch.value = 1
            Global_variables.D5263S.DebugInfo.In_Frc_Value.value = TXT_Input_forced_value.Text
            Global_variables.D5263S.DebugInfo.In_Frc_Switch.Write(1)
            Global_variables.D5263S.DebugInfo.In_Frc_Value.Write(1)
        Else

            Global_variables.D5263S.DebugInfo.In_Frc_Switch.value = 0
            Global_variables.D5263S.DebugInfo.In_Frc_Switch.Write(1)
        End If

    End Sub

    ''' <summary>
    ''' Second input calibration point. Expected and measured are both set to 524287 and written to
    ''' the module before sampling. The sampled average then replaces the measured value in memory
    ''' and on screen only; it reaches the module later through CalibInfo.Write in
    ''' Btn_Input_Calibration_Click.
    ''' </summary>
    Private Function Reference_acquiring(ByVal Msg As String) As Boolean
        Dim Msgbox_Title As String = "D5263S Reference acquiring procedure"
        Dim Msg_result As MsgBoxResult = MsgBox(Msg, MsgBoxStyle.OkOnly, Msgbox_Title)

        If General.DebugMode = True Then
            Select Case Msg_result
                Case MsgBoxResult.Ok
                    Global_variables.D5263S.CalibInfo.In_Second_Exp.value = 524287
                    Global_variables.D5263S.CalibInfo.In_Second_Meas.value = 524287
                    Global_variables.D5263S.CalibInfo.In_Second_Exp.Write(1)
                    Global_variables.D5263S.CalibInfo.In_Second_Meas.Write(1)
                    Global_variables.D5263S.CalibInfo.In_Second_Meas.value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
                    TXT_In_second_Meas.Text = Global_variables.D5263S.CalibInfo.In_Second_Meas.value
                Case MsgBoxResult.Cancel
                    Return (False)
            End Select
        Else
            Global_variables.D5263S.CalibInfo.In_Second_Exp.value = 524287
            Global_variables.D5263S.CalibInfo.In_Second_Meas.value = 524287
            Global_variables.D5263S.CalibInfo.In_Second_Exp.Write(1)
            Global_variables.D5263S.CalibInfo.In_Second_Meas.Write(1)
            Global_variables.D5263S.CalibInfo.In_Second_Meas.value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
            TXT_In_second_Meas.Text = Global_variables.D5263S.CalibInfo.In_Second_Meas.value
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' First input calibration point. Expected is 0 and measured is set equal to it and written
    ''' before sampling. The 25-sample average is then kept as the measured value and shown in
    ''' TXT_In_first_Meas.
    ''' </summary>
    Private Function Zero_acquiring(ByVal Msg As String) As Boolean
        Dim Msgbox_Title As String = "D5263S Zero acquiring procedure"
        Dim Msg_result As MsgBoxResult = MsgBox(Msg, MsgBoxStyle.OkOnly, Msgbox_Title)
        If General.DebugMode = True Then
            Select Case Msg_result
                Case MsgBoxResult.Ok
                    Global_variables.D5263S.CalibInfo.In_First_Exp.value = 0
                    Global_variables.D5263S.CalibInfo.In_First_Meas.value = Global_variables.D5263S.CalibInfo.In_First_Exp.value
                    Global_variables.D5263S.CalibInfo.In_First_Exp.Write(1)
                    Global_variables.D5263S.CalibInfo.In_First_Meas.Write(1)
                    Global_variables.D5263S.CalibInfo.In_First_Meas.value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
                    TXT_In_first_Meas.Text = Global_variables.D5263S.CalibInfo.In_First_Meas.value
                Case MsgBoxResult.Cancel
                    Return (False)
            End Select
        Else

            Global_variables.D5263S.CalibInfo.In_First_Exp.value = 0
            Global_variables.D5263S.CalibInfo.In_First_Meas.value = Global_variables.D5263S.CalibInfo.In_First_Exp.value
            Global_variables.D5263S.CalibInfo.In_First_Exp.Write(1)
            Global_variables.D5263S.CalibInfo.In_First_Meas.Write(1)
            Global_variables.D5263S.CalibInfo.In_First_Meas.value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
            TXT_In_first_Meas.Text = Global_variables.D5263S.CalibInfo.In_First_Meas.value
        End If
        Return (True)
    End Function


    ''' <summary>
    ''' Waits 2 s, then reads Input_Value 25 times at 250 ms intervals, which is about 8.25 s in
    ''' total. This runs on the calling thread, so the form does not respond meanwhile. The readings
    ''' are summed in an Integer, and the Double quotient of the / division is converted to the
    ''' Integer return value.
    ''' </summary>
    Private Function Samples_acquiring(ByVal Nsamples As UInt16, ByVal Parameter As Object) As Integer
        Dim Med As Integer = 0
        System.Threading.Thread.Sleep(2000)
        For SAMP As Int16 = 0 To Nsamples - 1
            Global_variables.D5263S.InputInfo.Input_Value.Read(1)
            Med += Global_variables.D5263S.InputInfo.Input_Value.value
            System.Threading.Thread.Sleep(250)
        Next
        Return (Med / Nsamples)
    End Function

    ''' <summary>
    ''' The forced value is sent to the output first so the user can measure it. MeasParameter
    ''' starts at the forced value and takes the dialog's reading only on OK. In TestPhase no dialog
    ''' is shown and the measured value stays equal to the forced one.
    ''' </summary>
    Private Function Output_Calibration(ByVal Frc_Value As Integer, ByRef MeasParameter As Object) As Boolean

        Dim Dialog_Output As New DBox_Output_calib
        Dialog_Output.Text = "D5263S Output calibration" & Frc_Value
        Dialog_Output.Lbl_Info.Text = "--------." & vbCrLf & "Press OK button to continue."
        MeasParameter.value = Frc_Value
        TXT_Output_forced_value.Text = Frc_Value
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.value = Frc_Value
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.Write(1)

        If General.TestPhase = False Then
            Dialog_Output.ShowDialog()
            Select Case Dialog_Output.DialogResult

                Case System.Windows.Forms.DialogResult.OK
                    MeasParameter.value = Dialog_Output.Output_Value()
                    Dialog_Output.Dispose()
                Case System.Windows.Forms.DialogResult.Cancel
                    Dialog_Output.Dispose()
                    Return (False)
            End Select
        Else
            Dialog_Output.Dispose()

        End If

        Return (True)

    End Function


#Region "Other Functions"
    ''' <summary>
    ''' Called from the Load handler; its body is empty.
    ''' </summary>
    Sub DELME()
    End Sub
#End Region

#Region "Debug"
    Private Sub CBox_Iput_Switch_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_Input_Switch.Click

    End Sub
    Private Sub CBox_Output_Switch_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_Output_Switch.Click
    End Sub
    ''' <summary>
    ''' Checking the main switch enables the four sub-switches and resets Bin to 1, dropping any
    ''' earlier bits. Unchecking disables and clears them and sets Bin to 0. Only the alarm contact
    ''' box handles CheckedChanged, so clearing it here subtracts 16 first, and the following Bin =
    ''' 0 overrides that.
    ''' </summary>
    Private Sub CBox_main_Switch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_main_Switch.Click
        If CBox_main_Switch.CheckState = CheckState.Checked Then
            CBox_Green_Led.Enabled = True
            CBox_Red_Led.Enabled = True
            CBox_Flt_on_bus.Enabled = True
            CBox_Alr_contact.Enabled = True
            Bin = 1
        Else
            CBox_Green_Led.Enabled = False
            CBox_Red_Led.Enabled = False
            CBox_Flt_on_bus.Enabled = False
            CBox_Alr_contact.Enabled = False
            CBox_Green_Led.CheckState = CheckState.Unchecked
            CBox_Red_Led.CheckState = CheckState.Unchecked
            CBox_Flt_on_bus.CheckState = CheckState.Unchecked
            CBox_Alr_contact.CheckState = CheckState.Unchecked
            Bin = 0
        End If
    End Sub
    ''' <summary>
    ''' Click fires after the state has toggled, so Checked means the bit was just turned on. Add
    ''' and subtract keep Bin in step only while each click flips the state once.
    ''' </summary>
    Private Sub CBox_Green_Led_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_Green_Led.Click
        If CBox_Green_Led.CheckState = CheckState.Checked Then
            Bin += 2
        End If
        If CBox_Green_Led.CheckState = CheckState.Unchecked Then
            Bin -= 2
        End If
    End Sub
    Private Sub CBox_Red_Led_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_Red_Led.Click
        If CBox_Red_Led.CheckState = CheckState.Checked Then
            Bin += 4
        End If
        If CBox_Red_Led.CheckState = CheckState.Unchecked Then
            Bin -= 4
        End If
    End Sub

    Private Sub CBox_Flt_on_bus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_Flt_on_bus.Click
        If CBox_Flt_on_bus.CheckState = CheckState.Checked Then
            Bin += 8
        End If
        If CBox_Flt_on_bus.CheckState = CheckState.Unchecked Then
            Bin -= 8
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike the other switch boxes this one reacts to CheckedChanged, so code that changes its
    ''' state also adjusts Bin.
    ''' </summary>
    Private Sub CBox_Alr_contact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_Alr_contact.CheckedChanged
        If CBox_Alr_contact.CheckState = CheckState.Checked Then
            Bin += 16
        End If
        If CBox_Alr_contact.CheckState = CheckState.Unchecked Then
            Bin -= 16
        End If
    End Sub

#End Region

#Region "OUTPUT Calibration"
    ''' <summary>
    ''' CLng throws on non-numeric text before anything is sent. The two measured points are written
    ''' one by one, then the whole CalibInfo block, then the EEPROM is told to store, and the screen
    ''' is refreshed from the model.
    ''' </summary>
    Private Sub Btn_Output_Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Eeprom_Store.Click
        Global_variables.D5263S.CalibInfo.Out_First_Meas.value = CLng(TXT_Out_first_Meas.Text)
        Global_variables.D5263S.CalibInfo.Out_Second_Meas.value = CLng(TXT_Out_second_Meas.Text)
        Global_variables.D5263S.CalibInfo.Out_First_Meas.Write(1)
        Global_variables.D5263S.CalibInfo.Out_Second_Meas.Write(1)
        Global_variables.D5263S.CalibInfo.Write()
        ModuleEepromStore()
        ReadFromSerial()
    End Sub
    ''' <summary>
    ''' Restores output points of 0/0 and 250000/250000. Only the measured values have single
    ''' writes; the expected values go out with CalibInfo.Write.
    ''' </summary>
    Private Sub BTN_Default_Values_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Default_Values.Click

        Global_variables.D5263S.CalibInfo.Out_First_Exp.value = 0
        Global_variables.D5263S.CalibInfo.Out_First_Meas.value = 0
        Global_variables.D5263S.CalibInfo.Out_Second_Exp.value = 250000
        Global_variables.D5263S.CalibInfo.Out_Second_Meas.value = 250000

        Global_variables.D5263S.CalibInfo.Out_First_Meas.Write(1)
        Global_variables.D5263S.CalibInfo.Out_Second_Meas.Write(1)

        Global_variables.D5263S.CalibInfo.Write()
        ModuleEepromStore()
        ReadFromSerial()
    End Sub
#End Region
#Region "Input Calibration"
    ''' <summary>
    ''' Scanning must be running so readings come from a module whose configuration was just read,
    ''' so the timer is started if needed. Both points are reset in memory, then zero and reference
    ''' are acquired in that order. After storing to EEPROM and refreshing, the timer is always
    ''' stopped, even if it was running before the click.
    ''' </summary>
    Private Sub Btn_Input_Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Input_Calibration.Click
        If Not D5263S_Timer.Enabled Then
            TimerStart()
        End If

        Global_variables.D5263S.CalibInfo.In_First_Exp.value = 0
        Global_variables.D5263S.CalibInfo.In_First_Meas.value = 0
        Global_variables.D5263S.CalibInfo.In_Second_Exp.value = 524287
        Global_variables.D5263S.CalibInfo.In_Second_Meas.value = 524287

        If Zero_acquiring("Unload cell before proceeding." & vbCrLf & "Press OK button to continue.") = False Then Exit Sub
        If Reference_acquiring("Set input reference before proceeding." & vbCrLf & "Press OK button to continue.") = False Then Exit Sub
        Global_variables.D5263S.CalibInfo.Write()

        ModuleEepromStore()
        ReadFromSerial()
        ' ReadFromSerial already calls VarsToScreen, so this second call repeats the same refresh.
        VarsToScreen()
        TimerStop()
    End Sub
#End Region


    ''' <summary>
    ''' Only the model and the speed combo change here. The text boxes keep their old text until
    ''' VarsToScreen runs, and the tag takes the barrier model name instead of being cleared.
    ''' </summary>
    Public Sub VarsClear()
        Global_variables.D5263S.ConfigInfo.Tag.value = General.BarrierModel
        Global_variables.D5263S.ConfigInfo.In_Speed.value = 0
        Global_variables.D5263S.ConfigInfo.In_Min_Range.value = 0
        Global_variables.D5263S.ConfigInfo.In_Max_Range.value = 0
        Global_variables.D5263S.ConfigInfo.In_Down_Scale.value = 0
        Global_variables.D5263S.ConfigInfo.In_Up_Scale.value = 0

        Global_variables.D5263S.ConfigInfo.Output_Down_Scale.value = 0
        Global_variables.D5263S.ConfigInfo.Output_Up_Scale.value = 0
        Global_variables.D5263S.ConfigInfo.Output_Under_Range.value = 0
        Global_variables.D5263S.ConfigInfo.Output_Over_Range.value = 0
        Global_variables.D5263S.ConfigInfo.Output_Fault.value = 0
        Global_variables.D5263S.ConfigInfo.Output_Flt_Mask.value = 0
        Global_variables.D5263S.ConfigInfo.Output_Source_Switch.value = 0

        Global_variables.D5263S.ConfigInfo.Alr_Cfg.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Lock.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Flt_Cfg.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Flt_Msk.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Contact.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Delay_ON.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Delay_OFF.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_Low.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_Low_Hyst.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_High.value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_High_Hyst.value = 0
        Global_variables.D5263S.ConfigInfo.Configurator.value = 0
        CB_In_conversion_speed.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Does no serial I/O. It refreshes the screen from the model, with the panel disabled
    ''' meanwhile to block input, and returns True.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean
        Me.Enabled = False
        VarsToScreen()
        Me.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Sends ConfigInfo to the module and returns True without checking Write's result, so
    ''' ConfigWriteToSerial can fail only at the EEPROM store step.
    ''' </summary>
    Public Function WriteToSerial() As Boolean

        Me.Enabled = False
        Global_variables.D5263S.ConfigInfo.Write()
        Me.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' The file format is positional: fields are read in exactly the order WriteToFile writes them,
    ''' and the two lists must change together. An exception returns False, leaving the fields read
    ''' before it already overwritten. Fields such as FltOnBus, Output_DFactor and Alr_Ack travel
    ''' through the file even though the screen does not show them.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As System.IO.BinaryReader) As Boolean
        Try
            Global_variables.D5263S.ConfigInfo.Configurator.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.FltOnBus.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Tag.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.In_Speed.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.In_Min_Range.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.In_Max_Range.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.In_Down_Scale.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.In_Up_Scale.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_Down_Scale.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_Up_Scale.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_Under_Range.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_Over_Range.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_Fault.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_Flt_Mask.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_Source_Switch.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Output_DFactor.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Cfg.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Ack.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Lock.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Flt_Cfg.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Flt_Msk.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Contact.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Delay_ON.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Delay_OFF.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_Low.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_Low_Hyst.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_High.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_High_Hyst.ReadFromFile(br)
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes the configuration fields in the same order that ReadFromFile expects; calibration
    ''' data is not part of the file. Any exception returns False, and the bytes already written
    ''' stay in the stream.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As System.IO.BinaryWriter) As Boolean
        Try
            Global_variables.D5263S.ConfigInfo.Configurator.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.FltOnBus.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Tag.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.In_Speed.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.In_Min_Range.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.In_Max_Range.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.In_Down_Scale.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.In_Up_Scale.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_Down_Scale.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_Up_Scale.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_Under_Range.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_Over_Range.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_Fault.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_Flt_Mask.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_Source_Switch.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Output_DFactor.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Cfg.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Ack.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Lock.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Flt_Cfg.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Flt_Msk.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Contact.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Delay_ON.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Delay_OFF.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_Low.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_Low_Hyst.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_High.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Alr_Thr_High_Hyst.WriteToFile(bw)
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The screen is copied into the model before the write, so values typed but not yet applied
    ''' are sent. A CInt failure in VarsFromScreen throws out of this method before anything is
    ''' sent.
    ''' </summary>
    Public Function WriteToModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        Call VarsFromScreen()
        If Not ConfigWriteToSerial() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' On success ReadModule is set, which makes Timer_Start skip the COM port setup.
    ''' </summary>
    Public Function ReadFromModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not ConfigReadFromSerial() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        General.ReadModule = True
        Return True
    End Function
    Public Sub Load_Module()
        General.ModuleFileName = ""
        General.ReadModule = True
        General.Star = True
    End Sub
    ''' <summary>
    ''' Stops at the first failing step: ModBus info, ModBus configuration, module configuration,
    ''' calibration, then the screen refresh.
    ''' </summary>
    Public Function ConfigReadFromSerial()
        If Not General.ModbusInfo2.ReadSerial() Then Return False
        If Not General.ModbusCfg.ReadSerial() Then Return False
        If Not Global_variables.D5263S.ConfigInfo.Read() Then Return False
        If Not Global_variables.D5263S.CalibInfo.Read() Then Return False
        If Not ReadFromSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Sending the configuration comes before the EEPROM store, so the store commits the values
    ''' just written.
    ''' </summary>
    Public Function ConfigWriteToSerial()
        If Not WriteToSerial() Then Return False
        If Not Global_variables.D5263S.EepromStore.Write() Then Return False
        Return True
    End Function

    Public Function ModBusWriteToSerial()
        If Not General.ModbusCfg.WriteSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Used after a file load: the model already holds the file's values, so only the screen and
    ''' title are refreshed, and Star marks the data as loaded rather than read from a module.
    ''' </summary>
    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        General.Star = True
    End Sub
    Public Function ModuleEepromStore() As Boolean
        Return Global_variables.D5263S.EepromStore.Write()
    End Function

    Public Function MBus_initializtion() As Boolean
        Return Global_variables.D5263S.EepromStore.MBus_Reset()
    End Function

    ''' <summary>
    ''' The panel keeps no data log: there is nothing to save.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The report is built from the model, so screen edits not yet copied by VarsFromScreen do not
    ''' appear.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)
        Call New ConfigReport(Global_variables.D5263S.ConfigInfo).Preview(parent)
    End Sub

    Public Sub DocPrint()
        Call New ConfigReport(Global_variables.D5263S.ConfigInfo).Print()
    End Sub

#Region "Textbox Controls"

    ''' <summary>
    ''' str is ByRef; when a TextBox.Text is passed, VB copies the result back into the box.
    ''' Non-numeric text is replaced by Def, and a comma is treated as the decimal point. A negative
    ''' value returns False with the text unchanged. An out-of-range value is clamped to the nearer
    ''' bound: with limits 0 and 1000, "1500" becomes "1000" and the function returns False.
    ''' </summary>
    Public Function Txt_Box_Parser(ByRef str As String, ByVal MinValue As Long, ByVal MaxValue As Long, ByVal Def As Long, ByVal IntegerValue As Boolean, ByVal HideMsg As Boolean) As Boolean

        Dim val As Long
        If Not General.IsNumber(str) Then
            If Not HideMsg Then MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            str = Def
            Return False
        Else
            str = str.Replace(",", ".")
            If IntegerValue Then
                If str.Contains(".") Then
                    If Not HideMsg Then MsgBox("Only integer values are permitted", MsgBoxStyle.Information, "Wrong value")
                    str = Def
                    Return False
                End If
            End If
            Dim tmpVal As Double = Double.Parse(str, New Globalization.CultureInfo("en-US"))

            val = CLng(str)

            If str.Contains("-") Then
                If Not HideMsg Then MsgBox("Only positive values are permitted", MsgBoxStyle.Information, "Wrong value")
                Return False
            End If
            ' The bounds are ordered here, so callers may pass them in either order.
            Dim min As Long = Math.Min(MinValue, MaxValue)
            Dim max As Long = Math.Max(MinValue, MaxValue)

            If val < min Or val > max Then
                If val < min Then str = min
                If val > max Then str = max

                If Not HideMsg Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
                Return False
            Else

                Return True
            End If
        End If
    End Function

#Region "User Division Field - System Ranges Update"
    ''' <summary>
    ''' The parameter's current limits validate the text, with the limit maximum as the fallback. A
    ''' rejected negative keeps its text in the parser, so it is replaced by that maximum here. The
    ''' field's range is then rewritten as 0 to the entered value and stored through setField. A
    ''' failing CLng throws before setField runs.
    ''' </summary>
    Private Sub FieldUpdating(ByVal Name As String, ByVal Value As Windows.Forms.TextBox, ByVal HideMsg As Boolean)
        Dim TmpStru As New Parameters.ParameterStruct
        TmpStru = Global_variables.Params.getField(Name)
        If Not Txt_Box_Parser(Value.Text, TmpStru.MinValue, TmpStru.MaxValue, TmpStru.MaxValue, True, HideMsg) AndAlso Value.Text.Contains("-") Then Value.Text = TmpStru.MaxValue
        TmpStru.MinValue = 0 '<====Primo Blocco
        TmpStru.MaxValue = CLng(Value.Text.Trim)
        Global_variables.Params.setField = TmpStru
    End Sub
    ''' <summary>
    ''' Hyst selects half-size limits through Hysteresis; otherwise the field's own limits apply.
    ''' The parse result is not used, so only the clamped or defaulted text changes.
    ''' </summary>
    Private Sub Updatings_Ranges(ByVal Name As String, ByVal Value As Windows.Forms.TextBox, ByVal HideMsg As Boolean, ByVal Hyst As Boolean)
        Dim TmpStru As New Parameters.ParameterStruct
        TmpStru = Global_variables.Params.getField(Name)
        If Hyst = True Then Call Hysteresis(Value, TmpStru, HideMsg)
        If Hyst = False Then Txt_Box_Parser(Value.Text, TmpStru.MinValue, TmpStru.MaxValue, TmpStru.MaxValue, True, HideMsg)
    End Sub
    ''' <summary>
    ''' Limits and default are halved and rounded by CLng, so a maximum of 1001 allows up to 500
    ''' (500.5 rounds to even).
    ''' </summary>
    Private Sub Hysteresis(ByVal Value As Windows.Forms.TextBox, ByVal TmpStru As Parameters.ParameterStruct, ByVal HideMsg As Boolean)
        Txt_Box_Parser(Value.Text, CLng(TmpStru.MinValue / 2), CLng(TmpStru.MaxValue / 2), CLng(TmpStru.MaxValue / 2), True, HideMsg)
    End Sub
    ''' <summary>
    ''' Limits are rebuilt by Field_initialization first, so the check uses fresh limits instead of
    ''' those changed by an earlier FieldUpdating.
    ''' </summary>
    Private Sub TXT_In_Max_user_range_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_In_Max_user_range.LostFocus
        Call Global_variables.Params.Field_initialization()
        Call FieldUpdating("UserDivision", TXT_In_Max_user_range, False)
    End Sub
#End Region

#Region "ToolTip Mouse Go_Over"
    ''' <summary>
    ''' The tooltip shows the allowed range; in hysteresis mode both limits are halved, matching
    ''' Hysteresis.
    ''' </summary>
    Private Sub ToolTip_Msg(ByVal Name As String, ByVal Value As Windows.Forms.TextBox, ByVal hyst As Boolean)
        Dim TmpStru As New Parameters.ParameterStruct
        TmpStru = Global_variables.Params.getField(Name)
        If hyst = True Then D5263S_toolTip.SetToolTip(Value, TmpStru.MinValue / 2 & " to " & TmpStru.MaxValue / 2)
        If hyst = False Then D5263S_toolTip.SetToolTip(Value, TmpStru.MinValue & " to " & TmpStru.MaxValue)
    End Sub
    Private Sub TXT_In_Max_user_range_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_In_Max_user_range.MouseEnter
        Call ToolTip_Msg("MaxDivision", TXT_In_Max_user_range, False)
    End Sub
#End Region

    ''' <summary>
    ''' The tooltip only states the tag length limit; nothing in this handler checks the length.
    ''' </summary>
    Private Sub TXT_Module_tag_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Module_tag.MouseEnter
        D5263S_toolTip.SetToolTip(TXT_Module_tag, "Maximum numbers of characters = 16 ")
    End Sub

#End Region

End Class
