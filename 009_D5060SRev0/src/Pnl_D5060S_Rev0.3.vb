' Runs the D5060S panel's lifecycle: startup, role-based enabling, copying values between the
' sub-panels and ConfigInfo/TagInfo, and live monitoring on a timer. Load hides the calibration
' tab, links the sub-panels to this panel and initializes them while SkipAllEvents is True.
' Starting the timer reads the module for guests, locks the edit panels and polls MonitorInfo
' every 500 ms. Three failed polls in a row stop scanning, reset the model index to 0 and call the
' main form's MainPanelSetup. Edits in any sub-panel reach OnAnyChange, which flags the
' configuration as changed only while General.Star is True.
Imports CommonDll

Partial Public Class Pnl_D5060S_Rev0

    Private Sub Pnl_D5060_Rev0_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        SkipAllEvents = True
        ' TabArrD5000 is cleared first so the calibration page ends up at index 0, which is the
        ' index UnHideTabPageD5000 uses in debug mode.
        TabArrD5000.Clear()
        HideTabPageD5000(Me.Tab_Calibration)
        ' DataRegCompleted starts True, so OnTickEvents logs nothing until other code clears it.
        General.DataRegCompleted = True

        D5060S_init()
        CustomEvents()

        SkipAllEvents = False
        If (General.DebugMode) Then
            UnHideTabPageD5000(0)
        End If
        CommErr = 0
    End Sub

    Public Sub New(ByVal frm As Form)
        SkipAllEvents = True
        InitializeComponent()
        MainForm = frm

        SkipAllEvents = False
    End Sub

    ''' <summary>
    ''' Guest disables the four edit panels and Technician enables them; any other role falls
    ''' through with Status still False.
    ''' </summary>
    Public Sub UserRole(ByVal role As General.SessionRoleEnum)
        Dim Status As Boolean = False
        Select Case role
            Case General.SessionRoleEnum.Guest
                Status = False
            Case General.SessionRoleEnum.Technician
                Status = True
        End Select
        PnL_Input1.Enabled = Status
        PnL_Output1.Enabled = Status
        PnL_Alarm1.Enabled = Status
        PnL_TAG.Enabled = Status
        Refresh()
    End Sub

    Private Sub CustomEvents()
        AddHandler PnL_Input1.OnAnyChange, AddressOf PnL_Input1.Pnl_OnAnyChange
        RemoveHandler PnL_Input1.OnAnyChange, AddressOf PnL_Input1.Pnl_OnAnyChange

        AddHandler PnL_Output1.OnAnyChange, AddressOf PnL_Output1.Pnl_OnAnyChange
        RemoveHandler PnL_Output1.OnAnyChange, AddressOf PnL_Output1.Pnl_OnAnyChange

        AddHandler PnL_Alarm1.OnAnyChange, AddressOf PnL_Alarm1.Pnl_OnAnyChange
        RemoveHandler PnL_Alarm1.OnAnyChange, AddressOf PnL_Alarm1.Pnl_OnAnyChange

        AddHandler PnL_TAG.OnAnyChange, AddressOf PnL_TAG.Pnl_OnAnyChange
        RemoveHandler PnL_TAG.OnAnyChange, AddressOf PnL_TAG.Pnl_OnAnyChange
    End Sub

    ''' <summary>
    ''' Marks the configuration as changed only while Star is True, as the other panels do.
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles PnL_Input1.OnAnyChange, PnL_Output1.OnAnyChange, PnL_Alarm1.OnAnyChange, PnL_TAG.OnAnyChange
        If General.Star AndAlso Not IsNothing(Parent) Then
            General.AnyChange = True
            MainForm.UpdateTitle()
        End If
    End Sub

    ''' <summary>
    ''' Each sub-panel gets this panel as _Parent before any Initialization call runs; the output
    ''' panel is initialized ahead of the input panel.
    ''' </summary>
    Private Sub D5060S_init()
        PnL_Input1._Parent = Me
        PnL_Output1._Parent = Me
        PnL_Alarm1._Parent = Me
        Pnl_Logger._Parent = Me
        PnL_TAG._Parent = Me

        PnL_Output1.Initialization()
        PnL_Input1.Initialization()
        PnL_Alarm1.Initialization()
        PnL_TAG.Initialization()
    End Sub

    ''' <summary>
    ''' The page is kept in TabArrD5000 so it can be added back later by its position in that list.
    ''' </summary>
    Public Sub HideTabPageD5000(ByVal tabPage As TabPage)
        Tab = tabPage
        TabArrD5000.Add(Tab)
        TabControl1.TabPages.Remove(tabPage)
    End Sub

    Public Sub UnHideTabPageD5000(ByVal ShowTab As Integer)
        TabControl1.TabPages.Add(TabArrD5000(ShowTab))
    End Sub

    ''' <summary>
    ''' Copies the sub-panel values into ConfigInfo and TagInfo before a device write. VarType is
    ''' changed before each group, so each group's lines run under that group's VarType. Output
    ''' scale and fault values are text on screen and go through FromStringFormat, and the output
    ''' type goes through decodeOutputType.
    ''' </summary>
    Public Sub VarsFromScreen()
        VarType = VarTypeEnum.InputVar
        D5060S.ConfigInfo.InputFreqRange.value = PnL_Input1._InFreqRange
        D5060S.ConfigInfo.InputFltEnable.value = PnL_Input1._InFltEnable
        D5060S.ConfigInfo.InputUpScale.value = PnL_Output1._InputUpScale
        D5060S.ConfigInfo.InputDownScale.value = PnL_Output1._InputDownScale

        VarType = VarTypeEnum.OutputVar
        D5060S.ConfigInfo.OutType.value = PnL_Output1.decodeOutputType(PnL_Output1._OutType)
        D5060S.ConfigInfo.OutDFactor.value = PnL_Output1._DFactor
        D5060S.ConfigInfo.OutDivder.value = PnL_Output1._OutDivider
        D5060S.ConfigInfo.OutDScale.value = FromStringFormat(PnL_Output1._OutputDownScale)
        D5060S.ConfigInfo.OutUScale.value = FromStringFormat(PnL_Output1._OutputUpScale)
        D5060S.ConfigInfo.OutFltValue.value = FromStringFormat(PnL_Output1._OutputFaultValue)
        D5060S.ConfigInfo.OutORange.value = FromStringFormat(PnL_Output1._OutputOverRange)
        D5060S.ConfigInfo.OutURange.value = FromStringFormat(PnL_Output1._OutputUnderRange)

        VarType = VarTypeEnum.AlarmVar
        D5060S.ConfigInfo.AlrmCfg.value = PnL_Alarm1._AlarmType
        D5060S.ConfigInfo.AlrmFltCfg.value = PnL_Alarm1._AlarmFault
        D5060S.ConfigInfo.AlrmHighThr.value = PnL_Alarm1._HighThr
        D5060S.ConfigInfo.AlrmHighThrHyst.value = PnL_Alarm1._HighHyst
        D5060S.ConfigInfo.AlrmLowThr.value = PnL_Alarm1._LowThr
        D5060S.ConfigInfo.AlrmLowThrHyst.value = PnL_Alarm1._LowHyst
        D5060S.ConfigInfo.AlrmNOContact.value = PnL_Alarm1._AlarmContactPosition
        D5060S.ConfigInfo.AlrmOffDelay.value = PnL_Alarm1._DelayOff
        D5060S.ConfigInfo.AlrmOnDelay.value = PnL_Alarm1._DelayOn

        D5060S.TagInfo.ChTag.value = PnL_TAG._Text
    End Sub

    ''' <summary>
    ''' Reverse of VarsFromScreen: fills the sub-panels from ConfigInfo and TagInfo, turning the
    ''' stored output values into text with ToStringFormat.
    ''' </summary>
    Public Sub VarsToScreen()
        VarType = VarTypeEnum.InputVar
        PnL_Input1._InFreqRange = D5060S.ConfigInfo.InputFreqRange.value
        PnL_Input1._InFltEnable = D5060S.ConfigInfo.InputFltEnable.value
        PnL_Output1._InputUpScale = D5060S.ConfigInfo.InputUpScale.value
        PnL_Output1._InputDownScale = D5060S.ConfigInfo.InputDownScale.value
        PnL_Output1._DFactor = D5060S.ConfigInfo.OutDFactor.value

        VarType = VarTypeEnum.OutputVar
        PnL_Output1._OutDivider = D5060S.ConfigInfo.OutDivder.value
        PnL_Output1._OutputDownScale = ToStringFormat(D5060S.ConfigInfo.OutDScale.value)
        PnL_Output1._OutputUpScale = ToStringFormat(D5060S.ConfigInfo.OutUScale.value)
        PnL_Output1._OutputFaultValue = ToStringFormat(D5060S.ConfigInfo.OutFltValue.value)
        PnL_Output1._OutputOverRange = ToStringFormat(D5060S.ConfigInfo.OutORange.value)
        PnL_Output1._OutputUnderRange = ToStringFormat(D5060S.ConfigInfo.OutURange.value)
        PnL_Output1._OutType = D5060S.ConfigInfo.OutType.value

        VarType = VarTypeEnum.AlarmVar
        PnL_Alarm1._AlarmType = D5060S.ConfigInfo.AlrmCfg.value
        PnL_Alarm1._AlarmFault = D5060S.ConfigInfo.AlrmFltCfg.value
        PnL_Alarm1._HighThr = D5060S.ConfigInfo.AlrmHighThr.value
        PnL_Alarm1._HighHyst = D5060S.ConfigInfo.AlrmHighThrHyst.value
        PnL_Alarm1._LowThr = D5060S.ConfigInfo.AlrmLowThr.value
        PnL_Alarm1._LowHyst = D5060S.ConfigInfo.AlrmLowThrHyst.value
        PnL_Alarm1._AlarmContactPosition = D5060S.ConfigInfo.AlrmNOContact.value
        PnL_Alarm1._DelayOff = D5060S.ConfigInfo.AlrmOffDelay.value
        PnL_Alarm1._DelayOn = D5060S.ConfigInfo.AlrmOnDelay.value

        PnL_TAG._Text = D5060S.TagInfo.ChTag.value
    End Sub

    ''' <summary>
    ''' Refreshes the calibration and monitor readouts from MonitorInfo. The output current is
    ''' formatted with VarType set to OutputVar, and the unit label follows SourceType.
    ''' </summary>
    Friend Sub OnTickEvents()
        D5060S.MonitorInfo.Read()

        PnL_InOutCalib.TXT_SENS_FREQ_LF.Text = D5060S.MonitorInfo.InFreqLF.value
        PnL_InOutCalib.TXT_SENS_FREQ_HF.Text = D5060S.MonitorInfo.InFreqHF.value

        PNL_Monitor.TXT_SENS_FREQ.Text = D5060S.MonitorInfo.InFreq.value
        VarType = VarTypeEnum.OutputVar
        PNL_Monitor.TXT_TH_OUTPUT_CURR.Text = ToStringFormat(D5060S.MonitorInfo.OutCurr.value)
        PNL_Monitor.TXT_TH_OUTPUT_FREQ.Text = D5060S.MonitorInfo.OutFreq.value
        PNL_Monitor.CUSTOM_CBOX__SENS_FAULT._Stauts = D5060S.MonitorInfo.SensFault.value
        PNL_Monitor.CUSTOM_CBOX__ALARM._Stauts = D5060S.MonitorInfo.AlrmSts.value
        PNL_Monitor.CUSTOM_CBOX__CUM_FLT._Stauts = D5060S.MonitorInfo.CumFault.value
        If SourceType = SourceTypeEnum.CURRENT Then
            PNL_Monitor.LBL_Unit.Text = " [µA]"
        Else
            PNL_Monitor.LBL_Unit.Text = "[Vdc]"
        End If

        ' A logger row is added only while DataRegCompleted is False, using the texts and states
        ' just shown on the monitor panel.
        If General.DataRegCompleted = False Then
            If (General.DataRegCompleted = False) Then
                Pnl_Logger.Data_Registration(PNL_Monitor.TXT_SENS_FREQ.Text, PNL_Monitor.TXT_TH_OUTPUT_CURR.Text, PNL_Monitor.TXT_TH_OUTPUT_FREQ.Text, PNL_Monitor.CUSTOM_CBOX__SENS_FAULT._Stauts, PNL_Monitor.CUSTOM_CBOX__ALARM._Stauts, PNL_Monitor.CUSTOM_CBOX__CUM_FLT._Stauts)
            End If
        End If

    End Sub

    ''' <summary>
    ''' CommErr counts consecutive failed polls. A success resets it to 0, so fail, fail, success
    ''' leaves 0, while three failures in a row (about 1.5 s at the 500 ms interval) stop scanning.
    ''' </summary>
    Private Sub TM_D5060S_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM_D5060S.Tick
        If Not D5060S.MonitorInfo.Read() Then
            CommErr += 1

        Else
            OnTickEvents()
            CommErr = 0

        End If
        If CommErr = 3 Then
            TimerStop()
            ASCII.MsgError("Communication Error")
            ' The model index is reset to 0 before the main form's MainPanelSetup runs.
            General.D5000ModelIndex = 0
            Call MainForm.MainPanelSetup()
        Else
        End If

    End Sub

    Public Sub TmStartStop()
        If TM_D5060S.Enabled Then
            TimerStop()
        Else
            TimerStart()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the main form's ModuleCheck fails. For a guest session, the configuration
    ''' is first read from the module with the waiting panel shown. The change flags are then
    ''' cleared, and the input, output and alarm panels are locked while scanning.
    ''' </summary>
    Public Sub TimerStart()
        If Not MainForm.ModuleCheck Then
            Exit Sub
        End If
        If General.SelectedPwd = General.SessionRoleEnum.Guest Then

            MainForm.ShowWaitingPanel(True)
            General.Btn_Read = True
            General.ReadModule = False
            General.Star = False

            MainForm.UpdateTitle()
            ReadFromModule()
            General.Btn_Read = False
            MainForm.ShowWaitingPanel(False)

            General.AnyChange = False
            General.ModuleFileName = ""
            MainForm.UpdateTitle()
            Pnl_Status(False)
        Else
            Me.TabControl1.SelectTab(Me.TabControl1.SelectedTab)
        End If
        ' Polling starts only after the optional read, with a 500 ms interval. CommErr is reset so
        ' that earlier failures don't count.
        TM_D5060S.Interval = 500
        TM_D5060S.Enabled = True
        BT_TM_D5060S.Text = "Stop"

        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)


        MainForm.DisableMenu()
        CommErr = 0
    End Sub

    ''' <summary>
    ''' Re-enables the three edit panels, then UserRole applies the session role again, so a guest
    ''' ends with them disabled.
    ''' </summary>
    Public Sub TimerStop()

        TM_D5060S.Enabled = False
        TM_D5060S.Enabled = False
        BT_TM_D5060S.Text = "Start"
        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()
        Pnl_Status(True)
        UserRole(General.SessionRole)
        CommErr = 0
    End Sub

    ''' <summary>
    ''' The TAG panel is not touched here; only UserRole changes it.
    ''' </summary>
    Private Sub Pnl_Status(ByVal Status As Boolean)
        PnL_Input1.Enabled = Status
        PnL_Output1.Enabled = Status
        PnL_Alarm1.Enabled = Status
    End Sub

    ''' <summary>
    ''' The change flag and file name are cleared before toggling, so the title no longer shows a
    ''' loaded file.
    ''' </summary>
    Private Sub BT_TM_D5060S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_TM_D5060S.Click
        General.AnyChange = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()

        TmStartStop()

    End Sub

    Public Function SaveCsvFile(FName As String)
        If Not Pnl_Logger.SaveCsvFile(FName) Then Return False
        Return True
    End Function

End Class
