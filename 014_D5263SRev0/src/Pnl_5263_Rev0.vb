' Drives a Windows Forms panel that tests and calibrates a D5263S module over a serial link, and
' lets an operator monitor and edit its configuration. TestProcedureD5263S runs one numbered step
' and usually ends by calling NextStep, which advances the shared Instruction index and runs the
' next step. The test therefore proceeds as a chain of nested calls, paused only by modal dialogs
' and message boxes. Module parameters live in Global_variables.D5263S, and the
' ReadFromSerial/WriteToSerial and ReadFromFile/WriteToFile families move them between the module,
' files and the screen controls. A timer polls the module for live averages, and the output tests
' read a second module through ModBus on another COM port.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Globalization
Imports CommonDll
Imports CommonDll.General
Imports CommonDll.ASCII

Partial Public Class Pnl_5263_Rev0

#Region "Collaudo D5263S"

    ''' <summary>
    ''' I1 to I4 hold the averaged input readings taken at steps 5 to 8, for switch settings OFF
    ''' OFF, ON OFF, OFF ON and ON ON in that order; step 9 compares them.
    ''' </summary>
    Private I1 As Integer
    Private I2 As Integer
    Private I3 As Integer
    Private I4 As Integer
    ''' <summary>
    ''' Each test step checks this flag first; when it is set, the step reports a communication
    ''' error, clears the flag and skips its work.
    ''' </summary>
    Friend CError As Boolean = False
    ''' <summary>
    ''' Extra text that Test_Failed appends to the failure message; NextStep clears it before each
    ''' step, and step 10 fills it with the closing instructions.
    ''' </summary>
    Private Operator_Msg As String = ""
    ''' <summary>
    ''' Set by Test_Failed and cleared by Test_Passed; NextStep re-enables the main form's buttons
    ''' only while this is False.
    ''' </summary>
    Private TestFailed As Boolean = False
    ''' <summary>
    ''' When True, NextStep advances Instruction; when False, NextStep only clears Skip and reruns
    ''' the current index.
    ''' </summary>
    Public Inc As Boolean = True
    Public Skip As Boolean = True
    ''' <summary>
    ''' Public flag written by step 9: True after a failed input-linearity check, False after a
    ''' pass.
    ''' </summary>
    Public HideNextBtn As Boolean = False
    ''' <summary>
    ''' ModBus link used only while reading the second module in D5264S_InValue; it is opened there
    ''' for each candidate COM port and closed before that function returns.
    ''' </summary>
    Public ModBus As New ModBusInterface()
    ''' <summary>
    ''' Used only by ComPorts, which takes the current list of serial port names from its combo box.
    ''' </summary>
    Public Frm As New CommonDll.FormComSetup()
    ''' <summary>
    ''' Port names that ComPorts refills on every call; D5264S_InValue removes the main COM name
    ''' from this list before scanning.
    ''' </summary>
    Private ArrComPorts As New ArrayList
    Private Const InputLinearity As Integer = 10
    ''' <summary>
    ''' Tolerance in counts for Output_Linearity; both the midpoint-deviation check and the lower
    ''' edge of the midpoint window are derived from it.
    ''' </summary>
    Private Const OutputLinearity As Integer = 10

    ''' <summary>
    ''' Operator text for each step. NextStep shows entry Instruction and then runs
    ''' TestProcedureD5263S with the same index, so entry i describes step i. There are 12 entries,
    ''' so the index wraps from 11 back to 0, and the last entry is blank.
    ''' </summary>
    Public InstructionsD5263S() As String = {
        "1. Restart Barriera :" & vbCrLf &
        " - Premere il bottone scheme per vedere la configurazione del banco di collaudo." & vbCrLf &
        " - Rimuovere il cavo miniUsb" & vbCrLf &
        " - Spegnere l'alimentatore connesso alla barriera" & vbCrLf &
        " - Accendere l'alimentatore esterno" & vbCrLf &
        " - Verifcare che il Led verde sia acceso senza lampeggiare " & vbCrLf &
        " - Inserire il cavo miniUsb",
        "2. Calibrazione output :" & vbCrLf &
        " - Collegare  il cavo rosso del multimetro al morsetto 1 della barriera" & vbCrLf &
        " - Collegare  il cavo nero  del multimetro al morsetto 2 della barriera" & vbCrLf &
        " - Settare il multimetro in corrente e impostare la risoluzione a 6 cifre" & vbCrLf &
        " - Premere Next per procedere con la calibrazione",
        "3. Linearità d'uscita",
        "4. Calibrazione ingresso (Zero) :" & vbCrLf &
        " - Collegare il banchetto di collaudo alla barriera" & vbCrLf &
        " - Disattivare gli interruttori (1 e 2) spostandoli nella posizione OFF" & vbCrLf &
        " - Premere Next per continuare",
        "5. Calibrazione ingresso (Span) :" & vbCrLf &
        " - Attivare gli interruttori (1 e 2) spostandoli nella posizione ON" & vbCrLf &
        " - Premere Next per continuare",
        "6. Linearità d'ingresso (Test n°1) :" & vbCrLf &
        " - Settare gli interruttori (1 e 2) nella posizione OFF OFF" & vbCrLf &
        " - Premere Next per continuare",
        "7. Linearità d'ingresso (Test n°2) :" & vbCrLf &
        " - Settare gli interruttori (1 e 2) nella posizione ON  OFF" & vbCrLf &
        " - Premere Next per continuare",
        "8. Linearità d'ingresso (Test n°3) :" & vbCrLf &
        " - Settare gli interruttori (1 e 2) nella posizione OFF ON" & vbCrLf &
        " - Premere Next per continuare",
        "9. Linearità d'ingresso (Test n°4) :" & vbCrLf &
        " - Settare gli interruttori (1 e 2) nella posizione ON  ON" & vbCrLf &
        " - Premere Next per continuare",
        "10.Linearità d'ingresso",
        "11. Scrittura Calibrazione D5263S" & vbCrLf &
        " - Settare gli interruttori (1 e 2) nella posizione ON ON " & vbTab & vbCrLf &
        " - Verificare che il multimetro misuri un valore di corrente compreso tra 19998 e 20002 mA" & vbCrLf &
        " - Settare gli interruttori (1 e 2) nella posizione OFF OFF " & vbTab & vbCrLf &
        " - Verificare che il multimetro misuri un valore di corrente compreso tra 3998 e 4002 mA" & vbCrLf &
        " - Premere Next per iniziare una nuova procedura di collaudo",
        " "}

    Private Chart_Interval As UInteger = 180
    Private MaxValue As Integer = Integer.MinValue
    Private MinValue As Integer = Integer.MaxValue
    Private ScanRate As Double = 0
    Private CurrentRow As Integer = 0
    Private RecordingTime As Double = 0
    Private LoggerFileName As String = ""
    Private CopyFile As Integer = 0
    Private Rowcounter As Integer = 0
    Private OpenMode As Integer = 0
    Private RowToWriteOnFIle As Integer = 0
    Private DataLoggerCounter As Integer = 0
    Private Bin As Short = 0
    ''' <summary>
    ''' 100-slot buffers (indices 0 to 99) for the monitoring averages. The first 100 ticks fill
    ''' them with running means; each later tick overwrites one slot with the raw value.
    ''' </summary>
    Private IN_Avg_Vector(99) As Integer
    Private OUT_Avg_Vector(99) As Integer
    Private NSamples As UInteger = 0
    ''' <summary>
    ''' Running sums for the averages. During the first 100 ticks they accumulate every sample;
    ''' after that they are recomputed from the whole buffer on each tick.
    ''' </summary>
    Private In_sum As Long = 0
    Private Out_sum As Long = 0
    ''' <summary>
    ''' Tick counters for the averages; BT_Start_Click resets them and the sums to zero, so a new
    ''' scan starts from an empty average.
    ''' </summary>
    Private IN_Sample As Long = 0
    Private OUT_Sample As Long = 0
    Private Const Range As Long = 500000
    Private Const Reference As Long = 500000
    ''' <summary>
    ''' Rebuilt on every tick, in this order: user input value, input average text, output average
    ''' text.
    ''' </summary>
    Private MonitoredValues As New ArrayList
    ''' <summary>
    ''' Cleared each time TimerStart runs.
    ''' </summary>
    Private Serie As New Series
    ''' <summary>
    ''' Owning form, held as Object, so every MainForm member call is late-bound and resolved at run
    ''' time; a missing member fails only when that line executes.
    ''' </summary>
    Private MainForm As Object

    ''' <summary>
    ''' Stores the owning form so that step and timer code can drive its buttons, status text and
    ''' procedure controls.
    ''' </summary>
    Public Sub New(frm As Form)

        InitializeComponent()
        MainForm = frm

    End Sub

    ''' <summary>
    ''' Resets the min/max trackers, then clears the list of hidden tabs before hiding the debug
    ''' tab. Tab_Debug therefore becomes entry 0 of TabArrD5263S, and UnHideTabPageD5263S(0)
    ''' restores it.
    ''' </summary>
    Private Sub Pnl_5294_Rev0_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Global_variables.Params.Field_initialization()
        MaxValue = Integer.MinValue
        MinValue = Integer.MaxValue
        Global_variables.TabArrD5263S.Clear()
        MainForm.SetStatusText("Data Editing")
        HideTabPageD5263S(Tab_Debug)

    End Sub

#Region "Collaudo in accelerazione"

    ''' <summary>
    ''' Runs test step i, where i is the current Instruction index. From step 1 onward, each
    ''' successful step calls NextStep, which runs the following step at once, so a single call can
    ''' run all the way to step 10. A failed check calls Test_Failed and does not advance.
    ''' </summary>
    Public Sub TestProcedureD5263S(ByVal i As UShort)

        ' Step 0 locks the debug and settings groups for the run and records the module's
        ' instrument code; step 10 uses that code to choose the default configuration file.
        If i = 0 Then
            TabControl1.SelectTab(0)
            GB_Output_Debug.Enabled = False
            GB_Input_Debug.Enabled = False
            GB_Switches.Enabled = False
            GB_ModBus.Enabled = False
            GB_OutputDebug.Enabled = False
            GB_Settings.Enabled = False
            MainForm.B_instructions_back.Visible = False
            MainForm.Btn_Scheme.Visible = True
            If CError = True Then
                Call CommError()
                CError = False
            Else
                D5000ModelIndex = ModuleInfo.instcode.Value

            End If

        ElseIf i = 1 Then
            ' TmStartStop toggles the polling timer, so whether it runs now depends on its prior
            ' state; CalibOut starts it again if it is off.
            TmStartStop()
            If CError = True Then
                Call CommError()
                CError = False
            Else
                ' _Exit is False while the blocking calibration runs on the UI thread and True
                ' afterwards; meanwhile the worker shows the waiting dialog on its own thread. The
                ' IsBusy check keeps the worker from being started twice.
                _Exit = False
                If BackgroundWorker_Calibration.IsBusy <> True Then
                    ' Start the asynchronous operation.
                    BackgroundWorker_Calibration.RunWorkerAsync("Calibrazione uscita in corso.")
                End If
                ' CalibOut returns no result, so step 1 always counts as passed once it returns.
                Call CalibOut()
                _Exit = True
                Me.Refresh()
                Call Test_Passed()
                NextStep()
            End If


        ElseIf i = 2 Then
            If CError = True Then
                Call CommError()
                CError = False

            Else

                ' Same bracketing as step 1, with the linearity worker showing its own waiting
                ' message.
                _Exit = False
                If BackgroundWorker_Linearity.IsBusy <> True Then
                    ' Start the asynchronous operation.
                    BackgroundWorker_Linearity.RunWorkerAsync("Prova di linearità d'uscita in corso.")
                End If
                ' Output_Linearity takes three readings of the second module. Each reading costs
                ' about 8.25 s plus 2 s of settling, roughly 31 s in total.
                Dim LinearityOk As Boolean = Output_Linearity()
                _Exit = True
                Me.Refresh()
                ' On failure the index is not advanced; Test_Failed leaves Prev and Stop enabled
                ' so the operator can repeat the step.
                If LinearityOk = False Then
                    Call Test_Failed(Instruction)
                Else
                    Call Test_Passed()
                    NextStep()

                End If
            End If


        ElseIf i = 3 Then
            If CError = True Then
                Call CommError()
                CError = False
            Else

                ' Clears the output-forcing switch that step 2 left on, then makes sure the
                ' polling timer is running before the zero point is sampled.
                Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Value = 0
                Global_variables.D5263S.DebugInfo.Out_Frc_Switch.WriteToSerial()
                If D5263S_Timer.Enabled = False Then
                    TimerStart()
                End If
                ' Zero_acquiring's return value is ignored here; outside debug mode it returns
                ' True every time.
                Call Zero_acquiring("Premere Ok per procedere")
                NextStep()
            End If

        ElseIf i = 4 Then
            If CError = True Then
                Call CommError()
                CError = False
            Else


                ' Samples the reference point, writes the input calibration pairs, commits them
                ' with ModuleEepromStore, and reads everything back so the screen shows what the
                ' module holds. This order matters: the write must come before the store, and the
                ' read-back after it.
                Call Reference_acquiring("Premere Ok per procedere")
                Call CalibWriteToSerial()
                Call ModuleEepromStore()
                Call ReadFromSerial()
                Call VarsToScreen()
                Call Test_Passed()
                Call NextStep()

            End If

        ElseIf i = 5 Then
            If CError = True Then
                Call CommError()
                CError = False
            Else

                ' Steps 5 to 8 share one pattern. A modal pause lets the operator set switches 1
                ' and 2, then 25 samples of Input_Value are averaged (2 s settling plus 25 reads
                ' 250 ms apart, about 8.25 s) and stored in I1 to I4.
                Call OperatorMsg("Settare gli interruttori (1 e 2) nella posizione OFF OFF")
                I1 = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
                Call Test_Passed()
                Call NextStep()
            End If

        ElseIf i = 6 Then
            If CError = True Then
                Call CommError()
                CError = False
            Else
                Call OperatorMsg("Settare gli interruttori (1 e 2) nella posizione ON OFF")
                I2 = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
                Call Test_Passed()
                Call NextStep()
            End If

        ElseIf i = 7 Then
            If CError = True Then
                Call CommError()
                CError = False
            Else

                Call OperatorMsg("Settare gli interruttori (1 e 2) nella posizione OFF ON")
                I3 = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
                Call Test_Passed()
                Call NextStep()
            End If

        ElseIf i = 8 Then
            If CError = True Then
                Call CommError()
                CError = False
            Else
                Call OperatorMsg("Settare gli interruttori (1 e 2) nella posizione ON ON")
                I4 = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
                Call Test_Passed()
                Call NextStep()
            End If

        ElseIf i = 9 Then

            If CError = True Then
                Call CommError()
                CError = False
            Else
                ' Checks that the switch effects add up. The change from OFF OFF to ON OFF, plus
                ' the change from OFF OFF to OFF ON, must match the ON ON reading within 10
                ' counts. Example: I1 = 100, I2 = 20100 and I3 = 30100 give 20100 + 30100 - 100 =
                ' 50100, so I4 must lie between 50090 and 50110.
                If (I2 + I3 - I1 > I4 + 10) Or (I2 + I3 - I1 < I4 - 10) Then
                    Call Test_Failed(Instruction)
                    ' After step 9 is reported as failed, Instruction is moved back to 6, the step
                    ' that samples the ON OFF setting into I2.
                    Instruction = 6
                    HideNextBtn = True
                Else

                    MainForm.T_instructions.Text = ". Test di linearità superato."
                    Call Test_Passed()
                    HideNextBtn = False
                    Call NextStep()

                End If
            End If

        ElseIf i = 10 Then

            If CError = True Then
                Call CommError()
                CError = False
            Else

                ' Reads the configuration file named by General.FileName and writes it to the
                ' module through the main form. If the read fails, the procedure stays at step 10
                ' and only shows an error message.
                If (Not MainForm.ReadconfigurationFromFile(General.FileName)) Then
                    ASCII.MsgError("Scrittura calibrazione fallita")
                Else

                    Call VarsToScreen()
                    'TAB SPECIAL CFG
                    MainForm.WriteOnModule()

                    ' Model index 9 is the code step 0 read from the module. Only that case builds
                    ' the closing message and points General.FileName at the default D5263S
                    ' configuration, which takes effect for a later read. Any other index leaves
                    ' Operator_Msg empty, because NextStep cleared it.
                    Select Case D5000ModelIndex
                        Case 9
                            ' TmStartStop toggles, so this stops the polling timer only if it is
                            ' running.
                            Call TmStartStop()

                            General.FileName = (Application.StartupPath & "\Defaults\Rev0\D5263S.cfg")

                            Operator_Msg = "Collaudo D5263S terminato:" & vbCrLf &
                                " - Rimuovere il cavo miniUsb;" & vbCrLf &
                               " - Spegnere  l'alimentatore connesso al modulo D5263S, lasciando alimentato il modulo D5264S;" & vbCrLf &
                               " - Accendere l'alimentatore connesso al modulo D5263S;" & vbCrLf &
                               " - Settare gli interruttori (1 e 2) nella posizione ON ON;" & vbCrLf &
                               " - Verificare che il multimetro misuri un valore di corrente compreso tra 19998 e 20002 mA;" & vbCrLf &
                               " - Settare gli interruttori (1 e 2) nella posizione OFF OFF;" & vbCrLf &
                               " - Verificare che il multimetro misuri un valore di corrente compreso tra 3998 e 4002 mA;" & vbCrLf &
                               " - Premere next per iniziare una nuova procedura di collaudo."

                    End Select
                    ' Resets the procedure. Instruction = -1 makes the next NextStep increment
                    ' land on 0, and clearing D5000ModelIndex means step 0 reads the code again.
                    Call MsgInfo(Operator_Msg)
                    i = 0
                    Instruction = -1
                    D5000ModelIndex = 0
                    Call Btn_visibility()
                    MainForm.PanelLoad()
                    MainForm.GB_Procedure.Visible = True
                    MainForm.GBox_Identify.Visible = True
                    MainForm.B_instructions_back.Enabled = True
                    MainForm.B_instructions_back.Enabled = True
                    Call MainForm.Re_Start_procedure()


                End If

            End If


        End If
    End Sub

#End Region

#Region "Funzioni"
    ''' <summary>
    ''' Funzione che restituisce il valore di ingresso o di uscita a seconda della richiesta
    ''' </summary>
    ''' <param name="ModBusAddr"></param>
    ''' <param name="ParamAddr"></param>
    Private Function GetinputValue(ByVal ModBusAddr As UShort, ByVal ParamAddr As UShort) As Int32

        ' Reads two consecutive registers and joins them, with Out(1) as the high word and Out(0)
        ' as the low word. Example: Out(0) = 4464 and Out(1) = 1 give 65536 + 4464 = 70000. The
        ' shift is done on Int32, so a high word of 65535 with a low word of 65535 yields -1, and
        ' negative values arrive as two's complement.
        Dim InputValue As Int32 = 0
        Dim Out(1) As UShort
        Dim tempL As Int32
        Dim tempH As Int32
        'Currently there is no support for double word in ModBus read function

        ModBus.Command_03(ModBusAddr, ParamAddr, 2, Out)
        ' Append the two unsigned int16 before retuning the value
        tempL = Out(0)
        tempH = Out(1)
        InputValue = (tempH << 16) Or tempL

        Return Convert.ToInt32(InputValue)


    End Function

    Private Function Module_detection(ByVal ModBusAddr As UShort,
                                      ByVal ParamAddr As UShort,
                                      ByVal Id As UShort) As Boolean

        ' Reads one register and reports whether it equals Id; only Out(0) is used. D5264S_InValue
        ' calls it with address 2, register 1 and Id 10 to recognise the module on a port.
        Dim Out(1) As UShort

        'Currently there is no support for double word in ModBus read function

        ModBus.Command_03(ModBusAddr, ParamAddr, 1, Out)

        If IsNothing(Out) Then
            Return False
        ElseIf Out(0) = Id Then
            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Funzione che restiutisce il valore di ingresso del modulo D5264S
    ''' </summary>
    Private Function D5264S_InValue() As Int32
        ' Averages 25 readings of register 73 at ModBus address 2. The port used is the first one,
        ' other than the main COM, whose register 1 reads 10. Returns 0 when no port answers with
        ' that Id, which a caller cannot tell apart from a real zero reading.
        Dim ArrSamples As New ArrayList
        Dim Nsamples As UShort = 25
        Dim TotSum As Int64 = 0
        Dim SingleSumple As Int64 = 0

        ' Fixed 2 s of settling before scanning; with 25 reads spaced 250 ms apart, each call
        ' takes at least about 8.25 s.
        System.Threading.Thread.Sleep(2000)

        'Get the list of the available serials ports
        ComPorts()

        'The moduleconfigurator and the COM where it has been chosen at the startup
        'are removed from the combobox and its list.
        ArrComPorts.RemoveAt(ArrComPorts.IndexOf(CommonDll.General.MainComName))

        ' Ports are tried in the order ComPorts listed them; the first one that passes detection
        ' supplies the result and ends the search.
        For Each ComPortName In ArrComPorts

            'Get the ModBus address to communicate with the module
            'Open the ModBus  port
            ModBus.Open(ComPortName)

            If Module_detection(2, 1, 10) Then

                For Cnt As UInt16 = 0 To Nsamples - 1

                    SingleSumple = GetinputValue(2, 73)
                    TotSum += SingleSumple
                    ArrSamples.Add(SingleSumple)

                    System.Threading.Thread.Sleep(250)
                Next
                ModBus.Close()
                ' TotSum / Nsamples is floating division, and Convert.ToInt32 rounds to nearest
                ' with ties to even. Example: a total of 1262 over 25 gives 50.48, returned as 50.
                Return Convert.ToInt32(TotSum / Nsamples)
            End If


        Next

        ' Reached only when no listed port identified the module.
        ModBus.Close()
        Return 0

    End Function

#End Region

#Region " Prove Meccaniche"

    ''' <summary>
    ''' Forces the output to 0, then 150000, then 75000, and reads each back through the second
    ''' module after 2 s of settling. Value1 sums the two end readings, so 2 * Value2 - Value1 is
    ''' twice the midpoint's distance from their average. Example: ends of 5 and 99995 sum to
    ''' 100000; a midpoint of 50008 gives 16, which is within 20 and inside the window, so the check
    ''' passes.
    ''' </summary>
    Private Function Output_Linearity() As Boolean

        Dim Value1 As Int32 = -1
        Dim Value2 As Int32 = -1


        ' Output forcing is switched on here and left on; step 3 clears it.
        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Value = 1
        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.WriteToSerial()


        Global_variables.D5263S.DebugInfo.Out_Frc_Value.Value = 0
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.WriteToSerial()
        Thread.Sleep(2000)
        Value1 = D5264S_InValue()


        Global_variables.D5263S.DebugInfo.Out_Frc_Value.Value = 150000
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.WriteToSerial()
        Thread.Sleep(2000)
        Value1 += D5264S_InValue()


        Global_variables.D5263S.DebugInfo.Out_Frc_Value.Value = 75000
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.WriteToSerial()
        Thread.Sleep(2000)
        Value2 = D5264S_InValue()

        ' The 75000 reading must lie between 49990 and 50010, and must lie midway between the 0
        ' and 150000 readings within OutputLinearity.
        If Math.Abs(Value2) > 50010 Or Math.Abs(Value2) < 50010 - 2 * OutputLinearity Or
            Math.Abs(2 * Value2 - Value1) > 2 * OutputLinearity Then
            Return False
        End If


        Return True

    End Function

    ''' <summary>
    ''' Re-enables the main form's navigation buttons; NextStep calls this after a step unless that
    ''' step failed.
    ''' </summary>
    Public Sub Btn_Enable()

        MainForm.B_instructions.Enabled = True
        MainForm.B_instructions_back.Enabled = True
        MainForm.Btn_StopColl.Enabled = True
        MainForm.Btn_Scheme.Enabled = True

    End Sub

    ''' <summary>
    ''' Disables the same four main-form buttons as Btn_Disable.
    ''' </summary>
    Public Sub Btn_Disablel()
        MainForm.Btn_StopColl.Enabled = False
        MainForm.B_instructions.Enabled = False
        MainForm.B_instructions_back.Enabled = False
        MainForm.Btn_Scheme.Enabled = False

    End Sub

    ''' <summary>
    ''' Hides the four procedure buttons; step 10 calls this when a run ends.
    ''' </summary>
    Private Sub Btn_visibility()


        MainForm.Btn_Scheme.Visible = False
        MainForm.Btn_StopColl.Visible = False
        MainForm.B_instructions.Visible = False
        MainForm.B_instructions_back.Visible = False

    End Sub

    ''' <summary>
    ''' Called at the start of every NextStep so the operator cannot press the navigation buttons
    ''' while a step runs.
    ''' </summary>
    Public Sub Btn_Disable()


        MainForm.Btn_StopColl.Enabled = False
        MainForm.B_instructions.Enabled = False
        MainForm.B_instructions_back.Enabled = False
        MainForm.Btn_Scheme.Enabled = False

    End Sub

    ''' <summary>
    ''' Advances the shared Instruction index and runs that step. With 12 instruction entries the
    ''' index wraps, so 11 + 1 gives 0. The step usually calls NextStep itself, so this call returns
    ''' only after the chain of following steps has finished or stopped at a failure.
    ''' </summary>
    Public Sub NextStep()

        Btn_Disable()

        If Inc = True Then
            Instruction = (Instruction + 1) Mod InstructionsD5263S.Length

        ElseIf Inc = False Then
            Skip = False

        End If

        MainForm.T_instructions.Text = InstructionsD5263S(Instruction)
        Operator_Msg = ""
        TestProcedureD5263S(Instruction)

        ' Once the nested chain unwinds, every level sees the flag left by the last step to run,
        ' so a failure deep in the chain keeps the buttons disabled at every level, apart from
        ' those Test_Failed enabled itself.
        If TestFailed = False Then
            Btn_Enable()
        End If
    End Sub

    ''' <summary>
    ''' Returns the result of one ModBus message exchange on ComPort and copies the same value into
    ''' TestResult.
    ''' </summary>
    Private Function ModBus_Check(ComPort As System.IO.Ports.SerialPort, ByRef TestResult As Boolean) As Boolean

        If ASCII.ExchangeModuleMessageModBus(ComPort) = False Then
            TestResult = False
            Return False
        End If

        TestResult = True
        Return True

    End Function

    ''' <summary>
    ''' Tries each listed COM port in turn on General.ModBusSerialPort, opening it if needed and
    ''' closing it after the check, and stops at the first port that answers. TResult holds the
    ''' result of the last check; with no ports listed it is left unchanged.
    ''' </summary>
    Private Sub ModBus_Test(ByRef TResult As Boolean)

        Dim Retval As Boolean


        ComPorts()

        For Each ComportName In ArrComPorts

            If General.ModBusSerialPort.IsOpen = False Then
                ASCII.OpenComPortModBus(General.ModBusSerialPort, ComportName)
            End If

            Retval = ModBus_Check(General.ModBusSerialPort, TResult)

            If Retval = True Then
                ASCII.CloseComPort(General.ModBusSerialPort)
                Exit Sub
            End If
            ASCII.CloseComPort(General.ModBusSerialPort)

        Next
    End Sub

    ''' <summary>
    ''' La funzione trova gl COM aperti dal sistema
    ''' </summary>
    Private Sub ComPorts()

        Dim cnt As Integer

        ' Cleared first so that repeated calls do not accumulate duplicate names.
        ArrComPorts.Clear()

        'Definzione dei parametri per la comunicazione
        Frm.ComPortLoad()

        'get the list of the available serials ports
        For cnt = 0 To Frm.ComboComs.Items.Count - 1
            ArrComPorts.Add(Frm.ComboComs.Items.Item(cnt))
        Next cnt

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and blocks in ShowDialog until the waiting dialog closes.
    ''' CancelAsync is called just before the check, and WorkerSupportsCancellation was set above,
    ''' so CancellationPending is True and the run always ends as cancelled.
    ''' </summary>
    Private Sub BackgroundWorker_Waiting_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Calibration.DoWork


        Dim Boxwaiting As New DBOX_Waiting()

        BackgroundWorker_Calibration.WorkerSupportsCancellation = True


        ' The text passed to RunWorkerAsync arrives here as e.Argument.
        Boxwaiting._Msg = e.Argument & Environment.NewLine & "si prega di attendere."
        Boxwaiting._Load(Me)
        Boxwaiting.ShowDialog()
        BackgroundWorker_Calibration.CancelAsync()
        BackgroundWorker_Calibration.Dispose()

        If BackgroundWorker_Calibration.CancellationPending Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the calibration worker, used during the output linearity step.
    ''' </summary>
    Private Sub BackgroundWorker_Linearity_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Linearity.DoWork

        Dim Boxwaiting As New DBOX_Waiting()

        BackgroundWorker_Linearity.WorkerSupportsCancellation = True


        Boxwaiting._Msg = e.Argument & Environment.NewLine & "si prega di attendere."
        Boxwaiting._Load(Me)
        Boxwaiting.ShowDialog()
        BackgroundWorker_Linearity.CancelAsync()
        BackgroundWorker_Linearity.Dispose()

        If BackgroundWorker_Linearity.CancellationPending Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Shows a modal DBox_Output_calib, with its value box hidden, as a plain pause: steps 5 to 8
    ''' continue only after the dialog closes. The dialog's text is fixed here, and the dialog is
    ''' disposed only when it is closed with OK.
    ''' </summary>
    Private Sub OperatorMsg(msg As String)

        Dim Boxwaiting As New DBox_Output_calib()

        Boxwaiting.Text = "Linearità ingresso."
        Boxwaiting.Lbl_Info.Text = "Premere OK per procedere."
        Boxwaiting.Txt_Output_Value.Visible = False

        Boxwaiting.ShowDialog()

        Select Case Boxwaiting.DialogResult
            Case DialogResult.OK
                Boxwaiting.Dispose()
            Case DialogResult.Cancel

        End Select

    End Sub
    ''' <summary>
    ''' Chooses the default configuration file for model index 9, loads it through the main form,
    ''' refreshes the screen through the parameterless ReadFromFile, and writes the values to the
    ''' module. For any other index, General.FileName keeps its previous value.
    ''' </summary>
    Private Sub LoadCfg()

        Select Case General.D5000ModelIndex


            Case 9
                General.FileName = (Application.StartupPath & "\Defaults\Rev0\D5263S.cfg")


        End Select

        If (Not MainForm.ReadconfigurationFromFile(General.FileName)) Then
            ASCII.MsgError("Scrittura calibrazione fallita")
        Else

            ReadFromFile()
            'TAB SPECIAL CFG

            MainForm.WriteOnModule()


        End If
    End Sub

#End Region

#Region "Failed - Passed"

    ''' <summary>
    ''' Reports a communication failure and disables the forward and back buttons, leaving Stop as
    ''' the way out; TestFailed is not changed.
    ''' </summary>
    Private Sub CommError()

        MsgBox("Si è verificato un problema di comunicazione interno alla barriera.")
        MainForm.T_instructions.Text = " - Test non superato." & vbCrLf & " - Premere stop e uscire dalla procedura di collaudo."
        MainForm.B_instructions.Enabled = False
        MainForm.B_instructions_back.Enabled = False

    End Sub

    ''' <summary>
    ''' Shows the failed step number with any Operator_Msg text, enables Prev and Stop, and sets
    ''' TestFailed so that NextStep does not re-enable the other buttons.
    ''' </summary>
    Private Sub Test_Failed(ByVal PassoProva As Integer)

        MainForm.T_instructions.Text = CStr(PassoProva) & ". Test non superato." & vbCrLf & Operator_Msg & vbCrLf & " - Per ripetere la prova premere Prev." & vbCrLf & " - Per uscire dalla fase di collaudo premere Stop."
        MainForm.B_instructions_back.Enabled = True
        MainForm.Btn_StopColl.Enabled = True
        TestFailed = True

    End Sub

    ''' <summary>
    ''' Called by each step that succeeds, so NextStep re-enables the buttons afterwards.
    ''' </summary>
    Private Sub Test_Passed()
        TestFailed = False

    End Sub


#End Region

#End Region

#Region "Monitoring"

    ''' <summary>
    ''' Only the Administrator role enables the debug, switch, ModBus and settings groups; any other
    ''' role, Observer included, leaves them disabled. GB_OutputDebug is not touched here.
    ''' </summary>
    Public Sub UserRole(role As CommonDll.General.SessionRoleEnum)

        Dim EnableDebug As Boolean = False

        Select Case role
            Case CommonDll.General.SessionRoleEnum.Observer
                EnableDebug = False
            Case CommonDll.General.SessionRoleEnum.Administrator
                EnableDebug = True
        End Select

        GB_Output_Debug.Enabled = EnableDebug
        GB_Input_Debug.Enabled = EnableDebug
        GB_Switches.Enabled = EnableDebug
        GB_ModBus.Enabled = EnableDebug
        GB_Settings.Enabled = EnableDebug
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Runs on each timer tick after a successful input read. It refreshes the debug values,
    ''' rebuilds MonitoredValues and updates both averages; debug forcing is applied only in debug
    ''' mode.
    ''' </summary>
    Friend Sub On_Tick_Events()

        MonitoredValues.Clear()
        Global_variables.D5263S.InputInfo.ReadFromSerial()
        DebugReadFromSerial()
        MonitoredValues.Add(Global_variables.D5263S.InputInfo.Input_User_Value.Value)
        IN_Average_session_value(CInt(Global_variables.D5263S.InputInfo.Input_Value.Value))
        OUT_Average_session_value(CInt(Global_variables.D5263S.DebugInfo.Out_Virtual_Value.Value))

        If General.DebugMode Then
            Debug_Params()
        End If

    End Sub

    ''' <summary>
    ''' For the first 100 ticks the shown value is the cumulative mean, and each slot receives the
    ''' mean at that tick; from tick 101 the buffer acts as a 100-slot window. Integer division
    ''' truncates: inputs 10, 20 and 31 display 10, 15 and 20 (61 \ 3).
    ''' </summary>
    Private Sub IN_Average_session_value(Input As Integer)

        IN_Sample += 1

        If IN_Sample > 100 Then
            IN_Average_vector(CInt(IN_Sample), Input, In_sum)
            ' Count is the buffer length of 100, so this is the mean of all 100 slots.
            IN_AVG.Text = CStr(In_sum \ IN_Avg_Vector.Count())
        Else
            In_sum += Input
            IN_Avg_Vector(CInt(IN_Sample - 1)) = CInt(In_sum \ IN_Sample)
            IN_AVG.Text = CStr(In_sum \ IN_Sample)
        End If

        MonitoredValues.Add(IN_AVG.Text)

    End Sub

    ''' <summary>
    ''' Same scheme as the input average, fed with the output virtual value.
    ''' </summary>
    Private Sub OUT_Average_session_value(Output As Integer)

        OUT_Sample += 1

        If OUT_Sample > 100 Then
            OUT_Average_vector(CInt(OUT_Sample), Output, Out_sum)
            OUT_AVG.Text = CStr(Out_sum \ OUT_Avg_Vector.Count())
        Else
            Out_sum += Output
            OUT_Avg_Vector(CInt(OUT_Sample - 1)) = CInt(Out_sum \ OUT_Sample)
            OUT_AVG.Text = CStr(Out_sum \ OUT_Sample)
        End If

        MonitoredValues.Add(OUT_AVG.Text)

    End Sub

    ''' <summary>
    ''' Overwrites slot N_of_sample Mod 100 with the raw input and recomputes Input_sum over all 100
    ''' slots. Example: tick 101 overwrites slot 1 and tick 200 overwrites slot 0. Until every slot
    ''' has been overwritten once, the sum still includes running means from the first 100 ticks.
    ''' </summary>
    Private Sub IN_Average_vector(N_of_sample As Integer, Input As Integer, ByRef Input_sum As Long)

        Input_sum = 0
        IN_Avg_Vector(N_of_sample Mod 100) = Input

        For cnt As Integer = 0 To IN_Avg_Vector.Count() - 1
            Input_sum += IN_Avg_Vector(cnt)
        Next

    End Sub

    ''' <summary>
    ''' Accumulates into the Out_sum field; the only caller passes Out_sum as Input_sum, so the sum
    ''' it reads back is that field.
    ''' </summary>
    Private Sub OUT_Average_vector(N_of_sample As Integer, Input As Integer, ByRef Input_sum As Long)

        Out_sum = 0
        OUT_Avg_Vector(N_of_sample Mod 100) = Input

        For cnt As Integer = 0 To OUT_Avg_Vector.Count() - 1
            Out_sum += OUT_Avg_Vector(cnt)
        Next

    End Sub

    ''' <summary>
    ''' Refreshes the forced and error-count values and writes the current mask Bin on every tick.
    ''' For each forcing switch set to 1, it also pushes the text box value to the module; CInt
    ''' raises on non-numeric text in those boxes.
    ''' </summary>
    Private Sub Debug_Params()

        Global_variables.D5263S.DebugInfo.In_Frc_Value.ReadFromSerial()
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.ReadFromSerial()
        Global_variables.D5263S.DebugInfo.ModBus_Error_Count.ReadFromSerial()
        Global_variables.D5263S.InputInfo.Input_Value.ReadFromSerial()

        Global_variables.D5263S.DebugInfo.Dbg_Switch.Value = Bin
        Global_variables.D5263S.DebugInfo.Dbg_Switch.WriteToSerial()

        If Global_variables.D5263S.DebugInfo.In_Frc_Switch.Value = 1 Then
            Global_variables.D5263S.DebugInfo.In_Frc_Value.Value = CInt(TXT_Input_forced_value.Text)
            Global_variables.D5263S.DebugInfo.In_Frc_Value.WriteToSerial()
        End If

        If Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Value = 1 Then
            Global_variables.D5263S.DebugInfo.Out_Frc_Value.Value = CInt(TXT_Output_forced_value.Text)
            Global_variables.D5263S.DebugInfo.Out_Frc_Value.WriteToSerial()
        End If

        ' These boxes show the last values read. Out_Virtual_Value is refreshed by
        ' DebugReadFromSerial, which reads debug values only in debug mode.
        TXT_Output_Virtual_Value.Text = Global_variables.D5263S.DebugInfo.Out_Virtual_Value.Value
        TXT_Input_Virtual_Value.Text = Global_variables.D5263S.InputInfo.Input_Value.Value
        Txt_Modbus_error_counter.Text = Global_variables.D5263S.DebugInfo.ModBus_Error_Count.Value

    End Sub

    ''' <summary>
    ''' Copies the settings text boxes into the configuration parameters, then the calibration
    ''' boxes. The minimum input range has no box; it is derived as the negative of the maximum, so
    ''' 20000 gives -20000. Output_Source_Switch is written as 5 every time. CInt and CLng raise on
    ''' non-numeric text.
    ''' </summary>
    Public Sub VarsFromScreen()

        Global_variables.D5263S.ConfigInfo.In_Down_Scale.Value = CInt(TXT_In_DownScale.Text)
        Global_variables.D5263S.ConfigInfo.In_Up_Scale.Value = CInt(TXT_In_UpScale.Text)
        Global_variables.D5263S.ConfigInfo.In_Max_Range.Value = CInt(TXT_In_Max_user_range.Text)
        Global_variables.D5263S.ConfigInfo.In_Min_Range.Value = Global_variables.D5263S.ConfigInfo.In_Max_Range.Value * -1
        Global_variables.D5263S.ConfigInfo.In_Speed.Value = CB_In_conversion_speed.SelectedIndex
        Global_variables.D5263S.ConfigInfo.Tag.Value = TXT_Module_tag.Text.Trim()
        Global_variables.D5263S.ConfigInfo.Output_Down_Scale.Value = CInt(TXT_Out_DownScale.Text)
        Global_variables.D5263S.ConfigInfo.Output_Up_Scale.Value = CInt(TXT_Out_UpScale.Text)
        Global_variables.D5263S.ConfigInfo.Output_Over_Range.Value = CInt(TXT_Out_OverRange.Text)
        Global_variables.D5263S.ConfigInfo.Output_Under_Range.Value = CInt(TXT_Out_UnderRange.Text)
        Global_variables.D5263S.ConfigInfo.Output_Source_Switch.Value = 5
        CalibrationFromScreen()

    End Sub

    ''' <summary>
    ''' Reverse of VarsFromScreen; In_Min_Range and Output_Source_Switch are not shown, since they
    ''' are derived or fixed on the way in.
    ''' </summary>
    Public Sub VarsToScreen()

        Global_variables.Params.Field_initialization()
        CB_In_conversion_speed.SelectedIndex = CInt(Global_variables.D5263S.ConfigInfo.In_Speed.Value)
        TXT_In_Max_user_range.Text = Global_variables.D5263S.ConfigInfo.In_Max_Range.Value
        TXT_Module_tag.Text = Global_variables.D5263S.ConfigInfo.Tag.Value
        TXT_Out_DownScale.Text = Global_variables.D5263S.ConfigInfo.Output_Down_Scale.Value
        TXT_Out_UpScale.Text = Global_variables.D5263S.ConfigInfo.Output_Up_Scale.Value
        TXT_Out_OverRange.Text = Global_variables.D5263S.ConfigInfo.Output_Over_Range.Value
        TXT_Out_UnderRange.Text = Global_variables.D5263S.ConfigInfo.Output_Under_Range.Value
        TXT_In_DownScale.Text = Global_variables.D5263S.ConfigInfo.In_Down_Scale.Value
        TXT_In_UpScale.Text = Global_variables.D5263S.ConfigInfo.In_Up_Scale.Value
        CalibrationToScreen()

    End Sub

    ''' <summary>
    ''' Trimmed text is converted with CLng, so blank or non-numeric calibration boxes raise an
    ''' exception.
    ''' </summary>
    Private Sub CalibrationFromScreen()

        Global_variables.D5263S.CalibInfo.In_First_Exp.Value = CLng(TXT_In_first_Expected.Text.Trim())
        Global_variables.D5263S.CalibInfo.In_First_Meas.Value = CLng(TXT_In_first_Meas.Text.Trim())
        Global_variables.D5263S.CalibInfo.In_Second_Exp.Value = CLng(TXT_In_second_Expected.Text.Trim())
        Global_variables.D5263S.CalibInfo.In_Second_Meas.Value = CLng(TXT_In_second_Meas.Text.Trim())
        Global_variables.D5263S.CalibInfo.Out_First_Exp.Value = CLng(TXT_Out_first_Expected.Text.Trim())
        Global_variables.D5263S.CalibInfo.Out_First_Meas.Value = CLng(TXT_Out_first_Meas.Text.Trim())
        Global_variables.D5263S.CalibInfo.Out_Second_Exp.Value = CLng(TXT_Out_second_Expected.Text.Trim())
        Global_variables.D5263S.CalibInfo.Out_Second_Meas.Value = CLng(TXT_Out_second_Meas.Text.Trim())

    End Sub

    Private Sub CalibrationToScreen()

        TXT_In_first_Expected.Text = Global_variables.D5263S.CalibInfo.In_First_Exp.Value
        TXT_In_first_Meas.Text = Global_variables.D5263S.CalibInfo.In_First_Meas.Value
        TXT_In_second_Expected.Text = Global_variables.D5263S.CalibInfo.In_Second_Exp.Value
        TXT_In_second_Meas.Text = Global_variables.D5263S.CalibInfo.In_Second_Meas.Value
        TXT_Out_first_Expected.Text = Global_variables.D5263S.CalibInfo.Out_First_Exp.Value
        TXT_Out_first_Meas.Text = Global_variables.D5263S.CalibInfo.Out_First_Meas.Value
        TXT_Out_second_Expected.Text = Global_variables.D5263S.CalibInfo.Out_Second_Exp.Value
        TXT_Out_second_Meas.Text = Global_variables.D5263S.CalibInfo.Out_Second_Meas.Value

    End Sub

    ''' <summary>
    ''' Resets the min/max trackers, sample counters and sums before toggling, so the averages
    ''' restart whether the timer is being started or stopped.
    ''' </summary>
    Private Sub BT_Start_Click(sender As Object, e As EventArgs) Handles BT_Start.Click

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
    ''' Clears the change flags and the module file name, initialises the COM port if no module has
    ''' been read yet, then toggles the polling timer.
    ''' </summary>
    Private Sub Timer_Start()

        CommonDll.General.AnyChange = False
        CommonDll.General.ModuleFileName = ""
        MainForm.UpdateTitle()

        If Not CommonDll.General.ReadModule Then
            Dim ComSetup As New CommonDll.FormComSetup()
            ComSetup.ASCII_InitializeComPort()
        End If

        TmStartStop()

    End Sub

    ''' <summary>
    ''' A toggle: callers that need the timer in a given state check D5263S_Timer.Enabled first, as
    ''' CalibOut and step 3 do.
    ''' </summary>
    Public Sub TmStartStop()

        If D5263S_Timer.Enabled Then
            TimerStop()
        Else
            TimerStart()
        End If

    End Sub

    ''' <summary>
    ''' Returns without enabling the timer when MainForm.ModuleCheck fails. Otherwise it reads the
    ''' whole configuration from the module behind a waiting panel, then enables polling and locks
    ''' the main menu. The timer is enabled whether or not ReadFromModule succeeded.
    ''' </summary>
    Private Sub TimerStart()

        Serie.Points.Clear()

        If Not MainForm.ModuleCheck() Then
            Exit Sub
        End If

        MainForm.ShowWaitingPanel(True)
        CommonDll.General.Star = False
        MainForm.UpdateTitle()
        ReadFromModule()
        MainForm.ShowWaitingPanel(False)
        CommonDll.General.AnyChange = False
        CommonDll.General.ModuleFileName = ""
        MainForm.UpdateTitle()
        BT_Start.Text = "Stop"
        D5263S_Timer.Enabled = True
        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        MainForm.DisableMenu()

    End Sub

    ''' <summary>
    ''' Reapplies UserRole so the debug groups return to what the session role allows after step 0
    ''' disabled them.
    ''' </summary>
    Public Sub TimerStop()

        D5263S_Timer.Enabled = False
        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()
        BT_Start.Text = "Start"
        UserRole(CommonDll.General.SessionRole)

    End Sub

    ''' <summary>
    ''' Each tick first reads InputInfo. A failed read stops polling, shows an error and resets the
    ''' main panel, so no further ticks run.
    ''' </summary>
    Private Sub D5263S_Timer_Tick(sender As Object, e As EventArgs) Handles D5263S_Timer.Tick

        If Not Global_variables.D5263S.InputInfo.ReadFromSerial() Then
            TimerStop()
            ASCII.MsgError(" Communication Error")
            MainForm.MainPanelSetup()
        Else
            On_Tick_Events()
        End If

    End Sub

    ''' <summary>
    ''' Keeps the page in TabArrD5263S before removing it, so UnHideTabPageD5263S can add it back by
    ''' its position in that list.
    ''' </summary>
    Public Sub HideTabPageD5263S(tabPage As TabPage)

        Global_variables.Tab = tabPage
        Global_variables.TabArrD5263S.Add(Global_variables.Tab)
        TabControl1.TabPages.Remove(tabPage)

    End Sub

    ''' <summary>
    ''' ShowTab is an index into TabArrD5263S, not into the tab control; the page is appended at the
    ''' end of the tab strip.
    ''' </summary>
    Public Sub UnHideTabPageD5263S(ShowTab As Integer)

        TabControl1.TabPages.Add(Global_variables.TabArrD5263S(ShowTab))

    End Sub

#End Region

#Region "Function used in the different sub-proceure"

    ''' <summary>
    ''' Sets the second input point's expected and measured values both to 524287 and writes them.
    ''' It then replaces the measured value, in memory only, with a 25-sample average of
    ''' Input_Value, which the caller later writes with CalibWriteToSerial. The message box offers
    ''' only OK, and the debug and normal paths do the same work.
    ''' </summary>
    Private Function Reference_acquiring(Msg As String) As Boolean


        Dim Title As String = "D5263S Reference acquiring procedure"
        Dim reply As MsgBoxResult = MsgBox(Msg, vbOKOnly, Title)


        If General.DebugMode = True Then
            Select Case reply
                Case MsgBoxResult.Ok

                    Global_variables.D5263S.CalibInfo.In_Second_Exp.Value = 524287
                    Global_variables.D5263S.CalibInfo.In_Second_Meas.Value = 524287
                    Global_variables.D5263S.CalibInfo.In_Second_Exp.WriteToSerial()
                    Global_variables.D5263S.CalibInfo.In_Second_Meas.WriteToSerial()
                    Global_variables.D5263S.CalibInfo.In_Second_Meas.Value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)

                    TXT_In_second_Meas.Text = Global_variables.D5263S.CalibInfo.In_Second_Meas.Value
                Case MsgBoxResult.Cancel
                    Return False

            End Select
        Else

            Global_variables.D5263S.CalibInfo.In_Second_Exp.Value = 524287
            Global_variables.D5263S.CalibInfo.In_Second_Meas.Value = 524287
            Global_variables.D5263S.CalibInfo.In_Second_Exp.WriteToSerial()
            Global_variables.D5263S.CalibInfo.In_Second_Meas.WriteToSerial()
            Global_variables.D5263S.CalibInfo.In_Second_Meas.Value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
            TXT_In_second_Meas.Text = Global_variables.D5263S.CalibInfo.In_Second_Meas.Value
        End If

        Return True
    End Function

    ''' <summary>
    ''' Same sequence for the first input point, with an expected value of 0: the pair 0/0 is
    ''' written, then the measured value becomes the 25-sample average taken with the input at zero.
    ''' </summary>
    Private Function Zero_acquiring(Msg As String) As Boolean


        Dim Title As String = "D5263S Zero acquiring procedure"

        Dim reply As MsgBoxResult = MsgBox(Msg, vbOKOnly, Title)


        If General.DebugMode = True Then

            Select Case reply
                Case MsgBoxResult.Ok

                    Global_variables.D5263S.CalibInfo.In_First_Exp.Value = 0
                    Global_variables.D5263S.CalibInfo.In_First_Meas.Value = Global_variables.D5263S.CalibInfo.In_First_Exp.Value
                    Global_variables.D5263S.CalibInfo.In_First_Exp.WriteToSerial()
                    Global_variables.D5263S.CalibInfo.In_First_Meas.WriteToSerial()
                    Global_variables.D5263S.CalibInfo.In_First_Meas.Value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
                    TXT_In_first_Meas.Text = Global_variables.D5263S.CalibInfo.In_First_Meas.Value
                Case MsgBoxResult.Cancel
                    Return False

            End Select
        Else

            Global_variables.D5263S.CalibInfo.In_First_Exp.Value = 0
            Global_variables.D5263S.CalibInfo.In_First_Meas.Value = Global_variables.D5263S.CalibInfo.In_First_Exp.Value
            Global_variables.D5263S.CalibInfo.In_First_Exp.WriteToSerial()
            Global_variables.D5263S.CalibInfo.In_First_Meas.WriteToSerial()
            Global_variables.D5263S.CalibInfo.In_First_Meas.Value = Samples_acquiring(25, Global_variables.D5263S.InputInfo.Input_Value)
            TXT_In_first_Meas.Text = Global_variables.D5263S.CalibInfo.In_First_Meas.Value

        End If

        Return True
    End Function

    ''' <summary>
    ''' Waits 2 s, then reads Parameter Nsamples times, 250 ms apart, and returns the mean.
    ''' Parameter is late-bound, so any object with ReadFromSerial and Value works. The division is
    ''' floating and the result is converted to Integer with ties to even, so a total of 1003 over
    ''' 25 gives 40.12, returned as 40. Total is an Integer, so the running total raises once it
    ''' leaves the Integer range.
    ''' </summary>
    Private Function Samples_acquiring(Nsamples As UShort, Parameter As Object) As Integer
        Dim Total As Integer = 0
        Thread.Sleep(2000)
        For i As Short = 0 To Nsamples - 1
            Parameter.ReadFromSerial()
            Total = (Total + Parameter.Value)
            Thread.Sleep(250)
        Next

        Return Total / Nsamples
    End Function

    ''' <summary>
    ''' Forces the output to Frc_Value and records the measured value into MeasParameter.
    ''' MeasParameter starts at Frc_Value, so a cancelled dialog leaves the forced value as the
    ''' measurement. Outside TestPhase the operator types the reading into the dialog; in TestPhase
    ''' the second module is read and scaled by 1.5, so a reading of 100000 is stored as 150000.
    ''' </summary>
    Private Function Output_Calibration(Frc_Value As Integer,
                                        ByRef MeasParameter As Object) As Boolean


        Dim Boxwaiting As New DBox_Output_calib()

        Boxwaiting.Text = "D5263S Output calibration" & Frc_Value
        Boxwaiting.Lbl_Info.Text = "--------." & Environment.NewLine & "Press OK button to continue."
        MeasParameter.Value = Frc_Value
        TXT_Output_forced_value.Text = Frc_Value
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.Value = Frc_Value
        Global_variables.D5263S.DebugInfo.Out_Frc_Value.WriteToSerial()
        If Not (TestPhase) Then
            Boxwaiting.ShowDialog()

            Select Case Boxwaiting.DialogResult
                Case DialogResult.OK
                    MeasParameter.Value = Boxwaiting.Output_Value()

                    Boxwaiting.Dispose()
                Case DialogResult.Cancel
                    Return False

            End Select
        Else
            MeasParameter.Value = D5264S_InValue() * 1.5
        End If

        Return True
    End Function

#End Region

#Region "Base Function to manage debug "

    ''' <summary>
    ''' Mirrors the check box into In_Frc_Switch and writes it at once; while it is 1, Debug_Params
    ''' sends the forced input value on every tick.
    ''' </summary>
    Private Sub CBox_Iput_Switch_CheckStateChanged(sender As Object, e As EventArgs) Handles CBox_Input_Switch.Click

        If CBox_Input_Switch.CheckState = CheckState.Checked Then

            Global_variables.D5263S.DebugInfo.In_Frc_Switch.Value = 1

        End If

        If CBox_Input_Switch.CheckState = CheckState.Unchecked Then
            Global_variables.D5263S.DebugInfo.In_Frc_Switch.Value = 0
        End If

        Global_variables.D5263S.DebugInfo.In_Frc_Switch.WriteToSerial()

    End Sub

    ''' <summary>
    ''' Mirrors the check box into Out_Frc_Switch and writes it at once; while it is 1, Debug_Params
    ''' sends the forced output value on every tick.
    ''' </summary>
    Private Sub CBox_Output_Switch_CheckStateChanged(sender As Object, e As EventArgs) Handles CBox_Output_Switch.Click

        If CBox_Output_Switch.CheckState = CheckState.Checked Then

            Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Value = 1

        End If

        If CBox_Output_Switch.CheckState = CheckState.Unchecked Then
            Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Value = 0
        End If

        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.WriteToSerial()

    End Sub

    ''' <summary>
    ''' Bin is the bit mask written to Dbg_Switch on each debug tick. This box sets 1, and the green
    ''' LED, red LED, fault-on-bus and alarm-contact boxes add 2, 4, 8 and 16. When unchecking, Bin
    ''' = 0 is assigned after the child boxes are cleared, so any handler those changes fire cannot
    ''' leave stray bits.
    ''' </summary>
    Private Sub CBox_main_Switch_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_main_Switch.Click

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
    ''' The handler runs on Click, after the check state has already changed, so the state read here
    ''' is the new one.
    ''' </summary>
    Private Sub CBox_Green_Led_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_Green_Led.Click

        If CBox_Green_Led.CheckState = CheckState.Checked Then
            Bin += 2

        End If
        If CBox_Green_Led.CheckState = CheckState.Unchecked Then
            Bin -= 2
        End If

    End Sub

    Private Sub CBox_Red_Led_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_Red_Led.Click
        If CBox_Red_Led.CheckState = CheckState.Checked Then
            Bin += 4
        End If
        If CBox_Red_Led.CheckState = CheckState.Unchecked Then
            Bin -= 4
        End If

    End Sub
    Private Sub CBox_Flt_on_bus_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_Flt_on_bus.Click
        If CBox_Flt_on_bus.CheckState = CheckState.Checked Then
            Bin += 8
        End If
        If CBox_Flt_on_bus.CheckState = CheckState.Unchecked Then
            Bin -= 8
        End If

    End Sub

    ''' <summary>
    ''' Handled on CheckedChanged rather than Click, so it also runs when the main switch clears
    ''' this box in code.
    ''' </summary>
    Private Sub CBox_Alr_contact_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_Alr_contact.CheckedChanged
        If CBox_Alr_contact.CheckState = CheckState.Checked Then
            Bin += 16
        End If
        If CBox_Alr_contact.CheckState = CheckState.Unchecked Then
            Bin -= 16
        End If

    End Sub

#End Region

#Region "Calibration and zero setting"

    ''' <summary>
    ''' Two-point output calibration. The timer is started if needed and left running, output
    ''' forcing is turned on, and the output pairs are set to equal expected and measured values
    ''' (0/0 and 150000/150000) before measuring. Afterwards forcing is cleared, the pairs are
    ''' written and stored in EEPROM, and the values are read back to the screen.
    ''' WriteToSerialCalibration sends the output pairs only when TestPhase or DebugMode is set.
    ''' </summary>
    Private Sub CalibOut()
        Dim TimerStoped As Boolean

        TimerStoped = Not D5263S_Timer.Enabled

        If TimerStoped = True Then
            TimerStart()
        End If
        CBox_Output_Switch.CheckState = CheckState.Checked

        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Value = 1
        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.WriteToSerial()

        Global_variables.D5263S.CalibInfo.Out_First_Exp.Value = 0
        Global_variables.D5263S.CalibInfo.Out_First_Meas.Value = 0

        Global_variables.D5263S.CalibInfo.Out_Second_Exp.Value = 150000
        Global_variables.D5263S.CalibInfo.Out_Second_Meas.Value = 150000

        Call CalibWriteToSerial()


        Output_Calibration(0, Global_variables.D5263S.CalibInfo.Out_First_Meas)


        Output_Calibration(150000, Global_variables.D5263S.CalibInfo.Out_Second_Meas)


        CBox_Output_Switch.CheckState = CheckState.Unchecked

        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.Value = 0
        Global_variables.D5263S.DebugInfo.Out_Frc_Switch.WriteToSerial() ' Clearing Out_Frc_Switch flag
        TXT_Output_forced_value.Text = 0

        Call CalibWriteToSerial()
        Call ModuleEepromStore()

        Call ReadFromSerial()

        Call VarsToScreen()

    End Sub

    ''' <summary>
    ''' Runs the output calibration from the debug tab, then stops polling even if it was running
    ''' before.
    ''' </summary>
    Private Sub Btn_Output_Calibration_Click(sender As Object, e As EventArgs) Handles Btn_Output_Calibration.Click
        Call CalibOut()
        Call TimerStop()
    End Sub

    ''' <summary>
    ''' Input calibration from the debug tab. Reference_acquiring replaces the 250000 second-point
    ''' values set below with 524287 before any second-point write. A False return from either
    ''' acquisition aborts before the calibration is written.
    ''' </summary>
    Private Sub Btn_Input_Calibration_Click(sender As Object, e As EventArgs) Handles Btn_Input_Calibration.Click


        Dim TimerStoped As Boolean

        TimerStoped = Not D5263S_Timer.Enabled
        If TimerStoped = True Then
            TimerStart()
        End If

        Global_variables.D5263S.CalibInfo.In_First_Exp.Value = 0
        Global_variables.D5263S.CalibInfo.In_First_Meas.Value = 0

        Global_variables.D5263S.CalibInfo.In_Second_Exp.Value = 250000
        Global_variables.D5263S.CalibInfo.In_Second_Meas.Value = 250000


        If Not Zero_acquiring("Unload cell before proceeding." & Environment.NewLine & "Press OK button to continue.") Then
            Exit Sub
        End If

        If Not Reference_acquiring("Set input reference before proceeding." & Environment.NewLine & "Press OK button to continue.") Then
            Exit Sub

        End If
        Call CalibWriteToSerial()
        Call ModuleEepromStore()
        Call ReadFromSerial()
        Call VarsToScreen()
        Call TimerStop()
    End Sub

#End Region

#Region "Programming "

    ''' <summary>
    ''' Resets every configuration parameter to 0 except Tag, which takes the barrier model name;
    ''' calibration and debug values are left untouched.
    ''' </summary>
    Public Sub VarsClear()
        Global_variables.D5263S.ConfigInfo.Tag.Value = CommonDll.General.BarrierModel
        Global_variables.D5263S.ConfigInfo.In_Speed.Value = 0
        Global_variables.D5263S.ConfigInfo.In_Min_Range.Value = 0
        Global_variables.D5263S.ConfigInfo.In_Max_Range.Value = 0
        Global_variables.D5263S.ConfigInfo.In_Down_Scale.Value = 0
        Global_variables.D5263S.ConfigInfo.In_Up_Scale.Value = 0
        Global_variables.D5263S.ConfigInfo.Output_Down_Scale.Value = 0
        Global_variables.D5263S.ConfigInfo.Output_Up_Scale.Value = 0
        Global_variables.D5263S.ConfigInfo.Output_Under_Range.Value = 0
        Global_variables.D5263S.ConfigInfo.Output_Over_Range.Value = 0
        Global_variables.D5263S.ConfigInfo.Output_Fault.Value = 0
        Global_variables.D5263S.ConfigInfo.Output_Flt_Mask.Value = 0
        Global_variables.D5263S.ConfigInfo.Output_Source_Switch.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Cfg.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Lock.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Flt_Cfg.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Flt_Msk.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Contact.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Delay_ON.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Delay_OFF.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_Low.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_Low_Hyst.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_High.Value = 0
        Global_variables.D5263S.ConfigInfo.Alr_Thr_High_Hyst.Value = 0
        Global_variables.D5263S.ConfigInfo.Configurator.Value = 0
        CB_In_conversion_speed.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reads the configuration parameters in a fixed order, then the calibration and debug values.
    ''' It stops at the first failed read, so later parameters keep their previous values.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean

        If Global_variables.D5263S.ConfigInfo.In_Speed.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Min_Range.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Max_Range.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Down_Scale.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Up_Scale.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Down_Scale.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Up_Scale.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Under_Range.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Over_Range.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Fault.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Flt_Mask.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Source_Switch.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Cfg.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Lock.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Flt_Cfg.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Flt_Msk.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Contact.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Delay_ON.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Delay_OFF.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_Low.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_Low_Hyst.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_High.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_High_Hyst.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Tag.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Configurator.ReadFromSerial() = False Then
            Return False
        ElseIf ReadFromSerialCalibration() = False Then
            Return False
        ElseIf ReadFromSerialDebug() = False Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Writes in the same order and stops at the first failure, so a False result can mean the
    ''' module received some parameters but not the rest.
    ''' </summary>
    Public Function WriteToSerial() As Boolean

        If Global_variables.D5263S.ConfigInfo.In_Speed.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Min_Range.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Max_Range.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Down_Scale.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.In_Up_Scale.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Down_Scale.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Up_Scale.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Under_Range.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Over_Range.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Fault.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Flt_Mask.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Output_Source_Switch.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Cfg.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Lock.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Flt_Cfg.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Flt_Msk.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Contact.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Delay_ON.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Delay_OFF.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_Low.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_Low_Hyst.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_High.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Alr_Thr_High_Hyst.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Tag.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.ConfigInfo.Configurator.WriteToSerial() = False Then
            Return False
        ElseIf WriteToSerialCalibration() = False Then
            Return False
        ElseIf WriteToSerialDebug() = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the 25 configuration parameters in sequence from the stream, so the order must match
    ''' WriteToFile exactly; calibration and debug values are not part of the file. Any exception
    ''' returns False, with the fields read so far already updated.
    ''' </summary>
    Public Function ReadFromFile(br As BinaryReader) As Boolean

        Try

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
            Global_variables.D5263S.ConfigInfo.Alr_Cfg.ReadFromFile(br)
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
            Global_variables.D5263S.ConfigInfo.Tag.ReadFromFile(br)
            Global_variables.D5263S.ConfigInfo.Configurator.ReadFromFile(br)

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Writes the same 25 parameters in the order ReadFromFile expects; any exception returns False
    ''' after a partial write.
    ''' </summary>
    Public Function WriteToFile(bw As BinaryWriter) As Boolean

        Try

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
            Global_variables.D5263S.ConfigInfo.Alr_Cfg.WriteToFile(bw)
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
            Global_variables.D5263S.ConfigInfo.Tag.WriteToFile(bw)
            Global_variables.D5263S.ConfigInfo.Configurator.WriteToFile(bw)
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Takes the values from the screen, then writes the configuration and the input calibration.
    ''' Output calibration and debug values follow only in the modes their write functions require.
    ''' </summary>
    Public Function WriteToModule() As Boolean


        CommonDll.General.Star = False
        CommonDll.General.ModuleFileName = ""
        MainForm.UpdateTitle()
        VarsFromScreen()
        If (Not ConfigWriteToSerial()) Then
            ASCII.MsgError("Communication Error")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the ModBus settings first, then everything ReadFromSerial covers; only on success does
    ''' it refresh the screen and set ReadModule.
    ''' </summary>
    Public Function ReadFromModule() As Boolean

        CommonDll.General.Star = False
        CommonDll.General.ModuleFileName = ""
        MainForm.UpdateTitle()
        If (Not ConfigReadFromSerial()) Then
            ASCII.MsgError("Communication Error")
            Return False
        Else
            VarsToScreen()
            CommonDll.General.ReadModule = True
            Return True

        End If
    End Function

    ''' <summary>
    ''' Only sets the shared ModuleFileName, ReadModule and Star values; no communication takes
    ''' place.
    ''' </summary>
    Public Sub Load_Module()

        CommonDll.General.ModuleFileName = ""
        CommonDll.General.ReadModule = True
        CommonDll.General.Star = True
    End Sub

    ''' <summary>
    ''' Declared without a return type, so this wrapper and the similar ones below return Object
    ''' holding a Boolean.
    ''' </summary>
    Public Function ConfigReadFromSerial()

        If Not (CommonDll.General.ModbusInfo.ReadSerial()) Then
            Return False
        End If

        If Not ReadFromSerial() Then
            Return False
        End If

        Return True

    End Function

    Public Function ConfigWriteToSerial()

        If Not WriteToSerial() Then
            Return False
        End If

        Return True
    End Function

    Public Function ModBusWriteToSerial()

        If Not CommonDll.General.ModbusInfo.WriteSerial() Then

            Return False
        End If

        Return True

    End Function

    Public Function CalibReadFromSerial()

        If Not ReadFromSerialCalibration() Then

            Return False
        End If
        Return True

    End Function

    Public Function CalibWriteToSerial()

        If Not WriteToSerialCalibration() Then

            Return False

        End If

        Return True
    End Function
    ''' <summary>
    ''' Returns True without writing anything.
    ''' </summary>
    Public Function DebugWriteToSerial()
        Return True

    End Function


    Public Function DebugReadFromSerial()

        If Not ReadFromSerialDebug() Then

            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads the four output values, then the four input values, stopping at the first failure.
    ''' </summary>
    Public Function ReadFromSerialCalibration() As Boolean

        If Global_variables.D5263S.CalibInfo.Out_First_Exp.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.Out_First_Meas.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.Out_Second_Exp.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.Out_Second_Meas.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.In_First_Exp.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.In_First_Meas.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.In_Second_Exp.ReadFromSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.In_Second_Meas.ReadFromSerial() = False Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Output pairs are written only in TestPhase or DebugMode, while the input pairs are written
    ''' in every mode. A failed output write returns before any input pair is written.
    ''' </summary>
    Public Function WriteToSerialCalibration() As Boolean

        If TestPhase Or DebugMode Then
            If Global_variables.D5263S.CalibInfo.Out_First_Exp.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.CalibInfo.Out_First_Meas.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.CalibInfo.Out_Second_Exp.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.CalibInfo.Out_Second_Meas.WriteToSerial() = False Then
                Return False
            End If
        End If
        If Global_variables.D5263S.CalibInfo.In_First_Exp.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.In_First_Meas.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.In_Second_Exp.WriteToSerial() = False Then
            Return False
        ElseIf Global_variables.D5263S.CalibInfo.In_Second_Meas.WriteToSerial() = False Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Outside debug mode nothing is written and the result is True.
    ''' </summary>
    Public Function WriteToSerialDebug() As Boolean
        If DebugMode Then
            If Global_variables.D5263S.DebugInfo.Dbg_Switch.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.In_Frc_Switch.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.In_Frc_Value.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Out_Frc_Switch.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Out_Frc_Value.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Out_Virtual_Value.WriteToSerial = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Alr_Frc_Switch.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Alr_Frc_State.WriteToSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Alr_Virtual_State.WriteToSerial() = False Then
                Return False
            End If

        End If
        Return True

    End Function

    ''' <summary>
    ''' Outside debug mode nothing is read and the result is True, so the debug values keep what
    ''' they held.
    ''' </summary>
    Public Function ReadFromSerialDebug() As Boolean
        If DebugMode Then
            If Global_variables.D5263S.DebugInfo.Dbg_Switch.ReadFromSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.In_Frc_Switch.ReadFromSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.In_Frc_Value.ReadFromSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Out_Frc_Switch.ReadFromSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Out_Frc_Value.ReadFromSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Out_Virtual_Value.ReadFromSerial = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Alr_Frc_Switch.ReadFromSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Alr_Frc_State.ReadFromSerial() = False Then
                Return False
            ElseIf Global_variables.D5263S.DebugInfo.Alr_Virtual_State.ReadFromSerial() = False Then
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Refreshes the screen from the parameter values currently held and sets Star; the
    ''' BinaryReader overload is the one that reads a stream.
    ''' </summary>
    Public Sub ReadFromFile()

        Call VarsToScreen()
        MainForm.UpdateTitle()
        CommonDll.General.Star = True

    End Sub

    ''' <summary>
    ''' The panel keeps no data log: there is nothing to save.
    ''' </summary>
    Public Function SaveCsvFile(FName As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Builds a report from the current configuration values and previews it over parent.
    ''' </summary>
    Public Sub DocPreview(parent As Form)
        Call New ConfigReport(Global_variables.D5263S.ConfigInfo).Preview(parent)
    End Sub

    Public Sub DocPrint()
        Call New ConfigReport(Global_variables.D5263S.ConfigInfo).Print()
    End Sub

    ''' <summary>
    ''' Writes the command sequence 1, 2, 4, 8 to register 464, inserting 3 after 2 in TestPhase. It
    ''' pauses 1 s after the first write and 200 ms after each later one, about 1.6 s in all, or 1.8
    ''' s in TestPhase. It stops at the first failed write, so later commands are not sent.
    ''' </summary>
    Public Function ModuleEepromStore() As Boolean

        If ASCII.SerialWriteUInt16(464, 1) = False Then
            Return False
        Else
            System.Threading.Thread.Sleep(1000)
            If ASCII.SerialWriteUInt16(464, 2) = False Then
                Return False
            Else
                System.Threading.Thread.Sleep(200)
                If TestPhase Then
                    If ASCII.SerialWriteUInt16(464, 3) = False Then
                        Return False
                    End If

                    System.Threading.Thread.Sleep(200)
                End If
                If ASCII.SerialWriteUInt16(464, 4) = False Then
                    Return False
                Else
                    System.Threading.Thread.Sleep(200)
                    If ASCII.SerialWriteUInt16(464, 8) = False Then
                        Return False
                    Else
                        System.Threading.Thread.Sleep(200)
                        Return True
                    End If
                End If
            End If
        End If

    End Function

#End Region

#Region "Text Box Parsing"

    ''' <summary>
    ''' Validates a text box string and may rewrite it. Non-numeric input, or decimal input when
    ''' IntegerValue is set, is replaced by Def; out-of-range input is clamped to the nearer bound.
    ''' A comma counts as a decimal point, so "1,5" fails the integer check. Negative input returns
    ''' False without changing str. The bounds are ordered first, so swapped limits still work: with
    ''' 0 and 1000, "1500" becomes "1000" and the result is False.
    ''' </summary>
    Public Function Txt_Box_Parser(ByRef str As String, MinValue As Long, MaxValue As Long,
                                   Def As Long, IntegerValue As Boolean, HideMsg As Boolean) As Boolean
        If Not (IsNumber(str)) Then
            If Not HideMsg Then
                MsgBox("Only numeric values are permitted",
                MsgBoxStyle.Information, "Wrong value")
            End If
            str = CStr(Def)
            Return False
        End If

        str = str.Replace(",", ".")

        If (IntegerValue) Then
            If (str.Contains(".")) Then
                If Not HideMsg Then
                    MsgBox("Only integer values are permitted",
                        MsgBoxStyle.Information, "Wrong value")
                End If
                str = CStr(Def)
                Return False
            End If
        End If
        Dim number As Double = Double.Parse(str, New CultureInfo("en-US"))

        Dim num As Long = CLng(str)

        If (str.Contains("-")) Then
            If Not HideMsg Then
                MsgBox("Only positive values are permitted",
                MsgBoxStyle.Information, "Wrong value")
            End If
            Return False
        Else
            Dim Min As Long = Math.Min(MinValue, MaxValue)
            Dim Max As Long = Math.Max(MinValue, MaxValue)

            If Not ((num >= Min) And (num <= Max)) Then
                If num < Min Then
                    str = CStr(Min)
                End If
                If num > Max Then
                    str = CStr(Max)
                End If
                If Not HideMsg Then
                    MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
                End If
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Validates the box against the named field's limits, using the field's maximum as default,
    ''' then stores the field back with minimum 0 and maximum equal to the box value. Value.Text is
    ''' a property passed ByRef, so VB copies the corrected string back into the box. Example: with
    ''' limits 0 to 100000, text 200000 leaves 100000 both in the box and as the new maximum;
    ''' negative text is replaced by the old maximum.
    ''' </summary>
    Private Sub FieldUpdating(Name As String, Value As TextBox, HideMsg As Boolean)
        Dim TmpStru2 As Parameters.ParameterStruct
        TmpStru2 = New Parameters.ParameterStruct

        TmpStru2 = Global_variables.Params.GetField(Name)

        If Not Txt_Box_Parser(Value.Text, TmpStru2.MinValue, TmpStru2.MaxValue, TmpStru2.MaxValue, True, HideMsg) AndAlso Value.Text.Contains("-") Then Value.Text = TmpStru2.MaxValue

        TmpStru2.MinValue = 0
        TmpStru2.MaxValue = CInt(Value.Text.Trim())
        Global_variables.Params.setField = TmpStru2


    End Sub

    ''' <summary>
    ''' Hysteresis fields are checked against half the field's limits and all others against the
    ''' full limits; the corrected text is copied back into the box.
    ''' </summary>
    Private Sub Updatings_Ranges(Name As String, Value As TextBox, HideMsg As Boolean, Hyst As Boolean)

        Dim TmpStru As Parameters.ParameterStruct
        TmpStru = New Parameters.ParameterStruct

        TmpStru = Global_variables.Params.GetField(Name)
        If Hyst = True Then
            Hysteresis(Value, TmpStru, HideMsg)
        End If
        If Hyst = False Then
            Txt_Box_Parser(Value.Text, TmpStru.MinValue, TmpStru.MaxValue, TmpStru.MaxValue, True, HideMsg)

        End If

    End Sub

    ''' <summary>
    ''' The halves are Double values converted to Long with ties to even, so a maximum of 1001 gives
    ''' 500.5, passed as 500.
    ''' </summary>
    Private Sub Hysteresis(Value As TextBox, TmpStru As Parameters.ParameterStruct, HideMsg As Boolean)
        Txt_Box_Parser(Value.Text, TmpStru.MinValue / 2, TmpStru.MaxValue / 2, TmpStru.MaxValue / 2, True, HideMsg)

    End Sub

    Private Sub TXT_In_Max_user_range_LostFocus(sender As Object, e As EventArgs) Handles TXT_In_Max_user_range.LostFocus
        Call Global_variables.Params.Field_initialization()

        Call FieldUpdating("UserDivision", TXT_In_Max_user_range, False)

    End Sub

    ''' <summary>
    ''' Shows the field's allowed range, halved for hysteresis fields to match the check in
    ''' Hysteresis; the halves are shown as Double, so an odd limit appears with a fractional half.
    ''' </summary>
    Private Sub ToolTip_Msg(Name As String, Value As TextBox, hyst As Boolean)
        Dim TmpStru As Parameters.ParameterStruct
        TmpStru = New Parameters.ParameterStruct
        TmpStru = Params.GetField(Name)
        If hyst = True Then
            D5263S_toolTip.SetToolTip(Value, (TmpStru.MinValue / 2).ToString + " to " + (TmpStru.MaxValue / 2).ToString)
        End If

        If hyst = False Then
            D5263S_toolTip.SetToolTip(Value, TmpStru.MinValue.ToString + " to " + TmpStru.MaxValue.ToString)

        End If


    End Sub

    Private Sub TXT_In_Max_user_range_MouseEnter(sender As Object, e As EventArgs) Handles TXT_In_Max_user_range.MouseEnter

        Call ToolTip_Msg("MaxDivision", TXT_In_Max_user_range, False)

    End Sub

    Private Sub TXT_Module_tag_MouseEnter(sender As Object, e As EventArgs) Handles TXT_Module_tag.MouseEnter
        D5263S_toolTip.SetToolTip(TXT_Module_tag, "Maximum numbers of characters = 16 ")
    End Sub
#End Region

End Class
