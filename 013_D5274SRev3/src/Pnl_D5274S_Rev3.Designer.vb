<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_D5274S_Rev3
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Configuration = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.Tab_Inputs = New System.Windows.Forms.TabPage()
        Me.Pnl_Input1 = New D5274S_Rev3.Pnl_Input()
        Me.GB_COMMON_PARAMETERS = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTN_CALLENDAR_VAN_DUSEN = New System.Windows.Forms.Button()
        Me.Pnl_Faults = New D5274S_Rev3.Pnl_Faults()
        Me.Pnl_CallendarVanDusen = New D5274S_Rev3.Pnl_CallendarVanDusen()
        Me.Tab_Outputs = New System.Windows.Forms.TabPage()
        Me.Pnl_Output1 = New D5274S_Rev3.Pnl_Output()
        Me.Tab_Alarms = New System.Windows.Forms.TabPage()
        Me.Pnl_Alarm2 = New D5274S_Rev3.Pnl_Alarm()
        Me.Pnl_Alarm1 = New D5274S_Rev3.Pnl_Alarm()
        Me.Tab_Monitor = New System.Windows.Forms.TabPage()
        Me.BT_TimerStart_5072 = New System.Windows.Forms.Button()
        Me.Pnl_Monitor = New D5274S_Rev3.Pnl_Monitor()
        Me.Tab_Data_Logger = New System.Windows.Forms.TabPage()
        Me.Pnl_Logger = New D5274S_Rev3.Pnl_Logger()
        Me.Tab_Outputs_Debug = New System.Windows.Forms.TabPage()
        Me.Pnl_Output_Debug = New D5274S_Rev3.Pnl_Output_Debug()
        Me.Tab_Inputs_Debug = New System.Windows.Forms.TabPage()
        Me.Pnl_Input_Debug = New D5274S_Rev3.Pnl_Input_Debug()
        Me.Tab_Monitor_Debug = New System.Windows.Forms.TabPage()
        Me.lbl_AlarmB = New System.Windows.Forms.Label()
        Me.Main_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.Tab_Configuration.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Tab_Inputs.SuspendLayout()
        Me.GB_COMMON_PARAMETERS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Tab_Outputs.SuspendLayout()
        Me.Tab_Alarms.SuspendLayout()
        Me.Tab_Monitor.SuspendLayout()
        Me.Tab_Data_Logger.SuspendLayout()
        Me.Tab_Outputs_Debug.SuspendLayout()
        Me.Tab_Inputs_Debug.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Configuration)
        Me.TabControl1.Controls.Add(Me.Tab_Monitor)
        Me.TabControl1.Controls.Add(Me.Tab_Data_Logger)
        Me.TabControl1.Controls.Add(Me.Tab_Outputs_Debug)
        Me.TabControl1.Controls.Add(Me.Tab_Inputs_Debug)
        Me.TabControl1.Controls.Add(Me.Tab_Monitor_Debug)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.MaximumSize = New System.Drawing.Size(785, 510)
        Me.TabControl1.MinimumSize = New System.Drawing.Size(785, 510)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.TabIndex = 37
        '
        'Tab_Configuration
        '
        Me.Tab_Configuration.Controls.Add(Me.TabControl2)
        Me.Tab_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Configuration.Name = "Tab_Configuration"
        Me.Tab_Configuration.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Configuration.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Configuration.TabIndex = 5
        Me.Tab_Configuration.Text = "Configuration"
        Me.Tab_Configuration.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.Tab_Inputs)
        Me.TabControl2.Controls.Add(Me.Tab_Outputs)
        Me.TabControl2.Controls.Add(Me.Tab_Alarms)
        Me.TabControl2.Location = New System.Drawing.Point(8, 5)
        Me.TabControl2.MaximumSize = New System.Drawing.Size(760, 475)
        Me.TabControl2.MinimumSize = New System.Drawing.Size(760, 475)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(760, 475)
        Me.TabControl2.TabIndex = 0
        '
        'Tab_Inputs
        '
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input1)
        Me.Tab_Inputs.Controls.Add(Me.GB_COMMON_PARAMETERS)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_CallendarVanDusen)
        Me.Tab_Inputs.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Inputs.Name = "Tab_Inputs"
        Me.Tab_Inputs.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Inputs.Size = New System.Drawing.Size(752, 449)
        Me.Tab_Inputs.TabIndex = 0
        Me.Tab_Inputs.Text = "Input"
        Me.Tab_Inputs.UseVisualStyleBackColor = True
        '
        'Pnl_Input1
        '
        Me.Pnl_Input1._BurnoutType = D5274S_Rev3.Pnl_Input.BurnoutTypeEnum._ACTIVE
        Me.Pnl_Input1._ColdJunctionExternal = Nothing
        Me.Pnl_Input1._ColdJunctionReference = "0"
        Me.Pnl_Input1._ColdJunctionSource = "Off"
        Me.Pnl_Input1._InputId = "Input"
        Me.Pnl_Input1._Multiplier = 0.0!
        Me.Pnl_Input1._Offset = CType(0, UInteger)
        Me.Pnl_Input1._Parent = Nothing
        Me.Pnl_Input1._SensorConnection = 0
        Me.Pnl_Input1._SensorFamily = CType(0, UShort)
        Me.Pnl_Input1._SensorType = 0
        Me.Pnl_Input1._Tag = "FENDALIO"
        Me.Pnl_Input1._TemperatureScale = GlobalVars.TemperatureEnum.Celsius
        Me.Pnl_Input1.Location = New System.Drawing.Point(46, 62)
        Me.Pnl_Input1.MaximumSize = New System.Drawing.Size(310, 269)
        Me.Pnl_Input1.MinimumSize = New System.Drawing.Size(310, 269)
        Me.Pnl_Input1.Name = "Pnl_Input1"
        Me.Pnl_Input1.Size = New System.Drawing.Size(310, 269)
        Me.Pnl_Input1.TabIndex = 19
        '
        'GB_COMMON_PARAMETERS
        '
        Me.GB_COMMON_PARAMETERS.Controls.Add(Me.GroupBox1)
        Me.GB_COMMON_PARAMETERS.Controls.Add(Me.Pnl_Faults)
        Me.GB_COMMON_PARAMETERS.Location = New System.Drawing.Point(46, 337)
        Me.GB_COMMON_PARAMETERS.Name = "GB_COMMON_PARAMETERS"
        Me.GB_COMMON_PARAMETERS.Size = New System.Drawing.Size(310, 106)
        Me.GB_COMMON_PARAMETERS.TabIndex = 16
        Me.GB_COMMON_PARAMETERS.TabStop = False
        Me.GB_COMMON_PARAMETERS.Text = "Common parameters"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BTN_CALLENDAR_VAN_DUSEN)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 14)
        Me.GroupBox1.MaximumSize = New System.Drawing.Size(300, 40)
        Me.GroupBox1.MinimumSize = New System.Drawing.Size(300, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 40)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Callendar-Van Dusen"
        '
        'BTN_CALLENDAR_VAN_DUSEN
        '
        Me.BTN_CALLENDAR_VAN_DUSEN.Location = New System.Drawing.Point(104, 13)
        Me.BTN_CALLENDAR_VAN_DUSEN.Name = "BTN_CALLENDAR_VAN_DUSEN"
        Me.BTN_CALLENDAR_VAN_DUSEN.Size = New System.Drawing.Size(92, 23)
        Me.BTN_CALLENDAR_VAN_DUSEN.TabIndex = 12
        Me.BTN_CALLENDAR_VAN_DUSEN.Text = "Configure"
        Me.BTN_CALLENDAR_VAN_DUSEN.UseVisualStyleBackColor = True
        '
        'Pnl_Faults
        '
        Me.Pnl_Faults._FaultMask = 0
        Me.Pnl_Faults._OutputFunction = D5274S_Rev3.Pnl_Faults.ChannelEnum.Ch1
        Me.Pnl_Faults._OutputId = Nothing
        Me.Pnl_Faults._Parent = Nothing
        Me.Pnl_Faults._SkipEvents = False
        Me.Pnl_Faults.Location = New System.Drawing.Point(5, 60)
        Me.Pnl_Faults.MaximumSize = New System.Drawing.Size(300, 40)
        Me.Pnl_Faults.MinimumSize = New System.Drawing.Size(300, 40)
        Me.Pnl_Faults.Name = "Pnl_Faults"
        Me.Pnl_Faults.Size = New System.Drawing.Size(300, 40)
        Me.Pnl_Faults.TabIndex = 20
        '
        'Pnl_CallendarVanDusen
        '
        Me.Pnl_CallendarVanDusen._A_CVD = 0.0!
        Me.Pnl_CallendarVanDusen._B_CVD = 0.0!
        Me.Pnl_CallendarVanDusen._C_CVD = 0.0!
        Me.Pnl_CallendarVanDusen._R0 = CType(0, UInteger)
        Me.Pnl_CallendarVanDusen._TMax = "0.0"
        Me.Pnl_CallendarVanDusen._TMin = "0.0"
        Me.Pnl_CallendarVanDusen.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_CallendarVanDusen.MaximumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_CallendarVanDusen.MinimumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_CallendarVanDusen.Name = "Pnl_CallendarVanDusen"
        Me.Pnl_CallendarVanDusen.Size = New System.Drawing.Size(752, 449)
        Me.Pnl_CallendarVanDusen.TabIndex = 14
        Me.Pnl_CallendarVanDusen.Visible = False
        '
        'Tab_Outputs
        '
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Output1)
        Me.Tab_Outputs.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Outputs.Name = "Tab_Outputs"
        Me.Tab_Outputs.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Outputs.Size = New System.Drawing.Size(752, 449)
        Me.Tab_Outputs.TabIndex = 1
        Me.Tab_Outputs.Text = "Output"
        Me.Tab_Outputs.UseVisualStyleBackColor = True
        '
        'Pnl_Output1
        '
        Me.Pnl_Output1._DFactor = Nothing
        Me.Pnl_Output1._InputDownScale = "0"
        Me.Pnl_Output1._InputUpScale = "0"
        Me.Pnl_Output1._InUnit = "°C"
        Me.Pnl_Output1._OutputDownScale = "4000.0"
        Me.Pnl_Output1._OutputFaultValue = "22000.0"
        Me.Pnl_Output1._OutputId = "Output1"
        Me.Pnl_Output1._OutputOverRange = "20800.0"
        Me.Pnl_Output1._OutputType = CType(1, UShort)
        Me.Pnl_Output1._OutputUnderRange = "3600.0"
        Me.Pnl_Output1._OutputUpScale = "20000.0"
        Me.Pnl_Output1._OutUnit = "[µA]"
        Me.Pnl_Output1._Parent = Nothing
        Me.Pnl_Output1._SpanTrimMax = Nothing
        Me.Pnl_Output1._SpanTrimMIN = Nothing
        Me.Pnl_Output1._TemperatureScale = GlobalVars.TemperatureEnum.Celsius
        Me.Pnl_Output1._trimEnable = False
        Me.Pnl_Output1._ZeroTrimMax = Nothing
        Me.Pnl_Output1._ZeroTrimMin = Nothing
        Me.Pnl_Output1.Location = New System.Drawing.Point(27, 26)
        Me.Pnl_Output1.MaximumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_Output1.MinimumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_Output1.Name = "Pnl_Output1"
        Me.Pnl_Output1.Size = New System.Drawing.Size(325, 416)
        Me.Pnl_Output1.TabIndex = 0
        '
        'Tab_Alarms
        '
        Me.Tab_Alarms.Controls.Add(Me.Pnl_Alarm2)
        Me.Tab_Alarms.Controls.Add(Me.Pnl_Alarm1)
        Me.Tab_Alarms.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Alarms.Name = "Tab_Alarms"
        Me.Tab_Alarms.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Alarms.Size = New System.Drawing.Size(752, 449)
        Me.Tab_Alarms.TabIndex = 2
        Me.Tab_Alarms.Text = "Alarm"
        Me.Tab_Alarms.UseVisualStyleBackColor = True
        '
        'Pnl_Alarm2
        '
        Me.Pnl_Alarm2._AlarmId = "Alarm2"
        Me.Pnl_Alarm2._AlarmLock = D5274S_Rev3.Pnl_Alarm.AlarmLock.Inactive
        Me.Pnl_Alarm2._AlarmType = D5274S_Rev3.Pnl_Alarm.AlarmType.None
        Me.Pnl_Alarm2._DelayOff = "0.0"
        Me.Pnl_Alarm2._DelayOn = "0.0"
        Me.Pnl_Alarm2._HighHyst = "0"
        Me.Pnl_Alarm2._HighThr = "0"
        Me.Pnl_Alarm2._InBurnout = D5274S_Rev3.Pnl_Alarm.AlarmFault.Ignore
        Me.Pnl_Alarm2._LowHyst = "0"
        Me.Pnl_Alarm2._LowThr = "0"
        Me.Pnl_Alarm2._Parent = Nothing
        Me.Pnl_Alarm2._TemperatureScale = D5274S_Rev3.Pnl_Alarm.TemperatureEnum.Celsius
        Me.Pnl_Alarm2._UnitOfMeasure = "Unit"
        Me.Pnl_Alarm2.Location = New System.Drawing.Point(395, 14)
        Me.Pnl_Alarm2.MaximumSize = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm2.MinimumSize = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm2.Name = "Pnl_Alarm2"
        Me.Pnl_Alarm2.Size = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm2.TabIndex = 2
        '
        'Pnl_Alarm1
        '
        Me.Pnl_Alarm1._AlarmId = "Alarm1"
        Me.Pnl_Alarm1._AlarmLock = D5274S_Rev3.Pnl_Alarm.AlarmLock.Inactive
        Me.Pnl_Alarm1._AlarmType = D5274S_Rev3.Pnl_Alarm.AlarmType.None
        Me.Pnl_Alarm1._DelayOff = "0.0"
        Me.Pnl_Alarm1._DelayOn = "0.0"
        Me.Pnl_Alarm1._HighHyst = "0"
        Me.Pnl_Alarm1._HighThr = "0"
        Me.Pnl_Alarm1._InBurnout = D5274S_Rev3.Pnl_Alarm.AlarmFault.Ignore
        Me.Pnl_Alarm1._LowHyst = "0"
        Me.Pnl_Alarm1._LowThr = "0"
        Me.Pnl_Alarm1._Parent = Nothing
        Me.Pnl_Alarm1._TemperatureScale = D5274S_Rev3.Pnl_Alarm.TemperatureEnum.Celsius
        Me.Pnl_Alarm1._UnitOfMeasure = "Unit"
        Me.Pnl_Alarm1.Location = New System.Drawing.Point(38, 14)
        Me.Pnl_Alarm1.MaximumSize = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm1.MinimumSize = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm1.Name = "Pnl_Alarm1"
        Me.Pnl_Alarm1.Size = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm1.TabIndex = 3
        '
        'Tab_Monitor
        '
        Me.Tab_Monitor.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Monitor.Controls.Add(Me.BT_TimerStart_5072)
        Me.Tab_Monitor.Controls.Add(Me.Pnl_Monitor)
        Me.Tab_Monitor.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Monitor.Name = "Tab_Monitor"
        Me.Tab_Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Monitor.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Monitor.TabIndex = 0
        Me.Tab_Monitor.Text = "Monitor"
        Me.Tab_Monitor.UseVisualStyleBackColor = True
        '
        'BT_TimerStart_5072
        '
        Me.BT_TimerStart_5072.BackColor = System.Drawing.Color.Transparent
        Me.BT_TimerStart_5072.Location = New System.Drawing.Point(318, 457)
        Me.BT_TimerStart_5072.Name = "BT_TimerStart_5072"
        Me.BT_TimerStart_5072.Size = New System.Drawing.Size(141, 23)
        Me.BT_TimerStart_5072.TabIndex = 43
        Me.BT_TimerStart_5072.Text = "Start"
        Me.BT_TimerStart_5072.UseVisualStyleBackColor = False
        '
        'Pnl_Monitor
        '
        Me.Pnl_Monitor.Location = New System.Drawing.Point(0, 5)
        Me.Pnl_Monitor.MaximumSize = New System.Drawing.Size(777, 450)
        Me.Pnl_Monitor.MinimumSize = New System.Drawing.Size(777, 450)
        Me.Pnl_Monitor.Name = "Pnl_Monitor"
        Me.Pnl_Monitor.Size = New System.Drawing.Size(777, 450)
        Me.Pnl_Monitor.TabIndex = 44
        '
        'Tab_Data_Logger
        '
        Me.Tab_Data_Logger.Controls.Add(Me.Pnl_Logger)
        Me.Tab_Data_Logger.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Data_Logger.Name = "Tab_Data_Logger"
        Me.Tab_Data_Logger.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Data_Logger.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Data_Logger.TabIndex = 4
        Me.Tab_Data_Logger.Text = "Data Logger"
        Me.Tab_Data_Logger.UseVisualStyleBackColor = True
        '
        'Pnl_Logger
        '
        Me.Pnl_Logger._Parent = Nothing
        Me.Pnl_Logger._UnitOfMeasure = Nothing
        Me.Pnl_Logger.Location = New System.Drawing.Point(38, 12)
        Me.Pnl_Logger.MaximumSize = New System.Drawing.Size(700, 460)
        Me.Pnl_Logger.MinimumSize = New System.Drawing.Size(700, 460)
        Me.Pnl_Logger.Name = "Pnl_Logger"
        Me.Pnl_Logger.Size = New System.Drawing.Size(700, 460)
        Me.Pnl_Logger.TabIndex = 0
        '
        'Tab_Outputs_Debug
        '
        Me.Tab_Outputs_Debug.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Outputs_Debug.Controls.Add(Me.Pnl_Output_Debug)
        Me.Tab_Outputs_Debug.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Outputs_Debug.Name = "Tab_Outputs_Debug"
        Me.Tab_Outputs_Debug.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Outputs_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Outputs_Debug.TabIndex = 3
        Me.Tab_Outputs_Debug.Text = "Outputs Debug & Cal"
        Me.Tab_Outputs_Debug.UseVisualStyleBackColor = True
        '
        'Pnl_Output_Debug
        '
        Me.Pnl_Output_Debug._Out1ExpHigh = CType(20000, ULong)
        Me.Pnl_Output_Debug._Out1ExpLow = CType(4000, ULong)
        Me.Pnl_Output_Debug._Out1Forced_Value = CType(20000, ULong)
        Me.Pnl_Output_Debug._Out1MeasHigh = CType(20000, ULong)
        Me.Pnl_Output_Debug._Out1MeasLow = CType(4000, ULong)
        Me.Pnl_Output_Debug._Out1Virtual_Value = CType(0, ULong)
        Me.Pnl_Output_Debug.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Output_Debug.MaximumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Output_Debug.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Output_Debug.Name = "Pnl_Output_Debug"
        Me.Pnl_Output_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Pnl_Output_Debug.TabIndex = 0
        '
        'Tab_Inputs_Debug
        '
        Me.Tab_Inputs_Debug.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Inputs_Debug.Controls.Add(Me.Pnl_Input_Debug)
        Me.Tab_Inputs_Debug.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Inputs_Debug.Name = "Tab_Inputs_Debug"
        Me.Tab_Inputs_Debug.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Inputs_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Inputs_Debug.TabIndex = 2
        Me.Tab_Inputs_Debug.Text = "Inputs Debug & Cal"
        Me.Tab_Inputs_Debug.UseVisualStyleBackColor = True
        '
        'Pnl_Input_Debug
        '
        Me.Pnl_Input_Debug.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Input_Debug.MaximumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Input_Debug.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Input_Debug.Name = "Pnl_Input_Debug"
        Me.Pnl_Input_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Pnl_Input_Debug.TabIndex = 0
        '
        'Tab_Monitor_Debug
        '
        Me.Tab_Monitor_Debug.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Monitor_Debug.Name = "Tab_Monitor_Debug"
        Me.Tab_Monitor_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Monitor_Debug.TabIndex = 6
        '
        'lbl_AlarmB
        '
        Me.lbl_AlarmB.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AlarmB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AlarmB.Location = New System.Drawing.Point(462, 352)
        Me.lbl_AlarmB.Name = "lbl_AlarmB"
        Me.lbl_AlarmB.Size = New System.Drawing.Size(250, 50)
        Me.lbl_AlarmB.TabIndex = 127
        Me.lbl_AlarmB.Text = "Note: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Output 2 is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when Alarm B is activated"
        Me.lbl_AlarmB.Visible = False
        '
        'Main_Timer
        '
        Me.Main_Timer.Interval = 500
        '
        'Pnl_D5274S_Rev3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_D5274S_Rev3"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Configuration.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Tab_Inputs.ResumeLayout(False)
        Me.GB_COMMON_PARAMETERS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Tab_Outputs.ResumeLayout(False)
        Me.Tab_Alarms.ResumeLayout(False)
        Me.Tab_Monitor.ResumeLayout(False)
        Me.Tab_Data_Logger.ResumeLayout(False)
        Me.Tab_Outputs_Debug.ResumeLayout(False)
        Me.Tab_Inputs_Debug.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TabControl1 As TabControl
    Public WithEvents Tab_Configuration As TabPage
    Friend WithEvents Tab_Inputs As TabPage
    Friend WithEvents Tab_Alarms As TabPage
    Friend WithEvents lbl_AlarmB As Label
    Public WithEvents Tab_Data_Logger As TabPage
    Public WithEvents Tab_Outputs_Debug As TabPage
    Public WithEvents Tab_Inputs_Debug As TabPage
    Public WithEvents Pnl_Output1 As Pnl_Output
    Friend WithEvents Pnl_Output_Debug As Pnl_Output_Debug
    Public WithEvents TabControl2 As TabControl
    Public WithEvents Tab_Outputs As TabPage
    Friend WithEvents Pnl_Input_Debug As Pnl_Input_Debug
    Public WithEvents Tab_Monitor As TabPage
    Friend WithEvents BT_TimerStart_5072 As Button
    Public WithEvents BTN_CALLENDAR_VAN_DUSEN As Button
    Public WithEvents Pnl_CallendarVanDusen As Pnl_CallendarVanDusen
    Friend WithEvents GB_COMMON_PARAMETERS As GroupBox
    Friend WithEvents Pnl_Logger As Pnl_Logger
    Public WithEvents Main_Timer As Timer
    Public WithEvents Pnl_Input1 As Pnl_Input
    Public WithEvents Pnl_Alarm2 As Pnl_Alarm
    Public WithEvents Pnl_Monitor As Pnl_Monitor
    Friend WithEvents Tab_Monitor_Debug As TabPage
    Public WithEvents Pnl_Alarm1 As Pnl_Alarm
    Public WithEvents Pnl_Faults As Pnl_Faults
    Public WithEvents GroupBox1 As GroupBox
End Class
