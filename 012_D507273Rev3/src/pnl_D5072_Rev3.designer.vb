Partial Class Pnl_D5072_Rev3
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Tab_Configuration = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.Tab_Inputs = New System.Windows.Forms.TabPage
        Me.Pnl_Input2 = New D5072_73_Rev3.Pnl_Input
        Me.Pnl_Input1 = New D5072_73_Rev3.Pnl_Input
        Me.GB_COMMON_PARAMETERS = New System.Windows.Forms.GroupBox
        Me.Pnl_IntegrationSpeed = New D5072_73_Rev3.Pnl_IntegrationSpeed
        Me.BTN_CALLENDAR_VAN_DUSEN = New System.Windows.Forms.Button
        Me.BTN_CUSTOM_SENSOR = New System.Windows.Forms.Button
        Me.Pnl_CallendarVanDusen = New D5072_73_Rev3.Pnl_CallendarVanDusen
        Me.Pnl_Custom = New D5072_73_Rev3.Pnl_Custom
        Me.Tab_Outputs = New System.Windows.Forms.TabPage
        Me.Pnl_Output1 = New D5072_73_Rev3.Pnl_Output
        Me.LBL_Output_message = New System.Windows.Forms.Label
        Me.Pnl_Output2 = New D5072_73_Rev3.Pnl_Output
        Me.Tab_Alarms = New System.Windows.Forms.TabPage
        Me.Pnl_Alarm2 = New D5072_73_Rev3.Pnl_Alarm
        Me.LBL_Note = New System.Windows.Forms.Label
        Me.Tab_Monitor = New System.Windows.Forms.TabPage
        Me.BT_TimerStart_5072 = New System.Windows.Forms.Button
        Me.Pnl_Monitor = New D5072_73_Rev3.Pnl_Monitor
        Me.Tab_Data_Logger = New System.Windows.Forms.TabPage
        Me.Pnl_Logger = New D5072_73_Rev3.Pnl_Logger
        Me.Tab_Outputs_Debug = New System.Windows.Forms.TabPage
        Me.Pnl_Output_Debug = New D5072_73_Rev3.Pnl_Output_Debug
        Me.Tab_Inputs_Debug = New System.Windows.Forms.TabPage
        Me.Pnl_Input_Debug = New D5072_73_Rev3.Pnl_Input_Debug
        Me.Tab_Monitor_Debug = New System.Windows.Forms.TabPage
        Me.Pnl_Monitor_Debug = New D5072_73_Rev3.Pnl_Monitor_Debug
        Me.lbl_AlarmB = New System.Windows.Forms.Label
        Me.Main_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.Tab_Configuration.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Tab_Inputs.SuspendLayout()
        Me.GB_COMMON_PARAMETERS.SuspendLayout()
        Me.Tab_Outputs.SuspendLayout()
        Me.Tab_Alarms.SuspendLayout()
        Me.Tab_Monitor.SuspendLayout()
        Me.Tab_Data_Logger.SuspendLayout()
        Me.Tab_Outputs_Debug.SuspendLayout()
        Me.Tab_Inputs_Debug.SuspendLayout()
        Me.Tab_Monitor_Debug.SuspendLayout()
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
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input2)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input1)
        Me.Tab_Inputs.Controls.Add(Me.GB_COMMON_PARAMETERS)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_CallendarVanDusen)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Custom)
        Me.Tab_Inputs.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Inputs.Name = "Tab_Inputs"
        Me.Tab_Inputs.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Inputs.Size = New System.Drawing.Size(752, 449)
        Me.Tab_Inputs.TabIndex = 0
        Me.Tab_Inputs.Text = "Input"
        Me.Tab_Inputs.UseVisualStyleBackColor = True
        '
        'Pnl_Input2
        '
        Me.Pnl_Input2._BurnoutType = D5072_73_Rev3.Pnl_Input.BurnoutTypeEnum._ACTIVE
        Me.Pnl_Input2._ColdJunctionExternal = Nothing
        Me.Pnl_Input2._ColdJunctionReference = "0"
        Me.Pnl_Input2._ColdJunctionSource = "Internal"
        Me.Pnl_Input2._InputId = "Input"
        Me.Pnl_Input2._Multiplier = 0!
        Me.Pnl_Input2._Offset = CType(0, UInteger)
        Me.Pnl_Input2._Parent = Nothing
        Me.Pnl_Input2._SensorConnection = CType(0, Byte)
        Me.Pnl_Input2._SensorFamily = CType(0, Byte)
        Me.Pnl_Input2._SensorType = CType(0, Byte)
        Me.Pnl_Input2._Tag = "FENDALIO"
        Me.Pnl_Input2._TemperatureScale = GlobalVars.TemperatureEnum.Celsius
        Me.Pnl_Input2.Location = New System.Drawing.Point(397, 30)
        Me.Pnl_Input2.MaximumSize = New System.Drawing.Size(310, 269)
        Me.Pnl_Input2.MinimumSize = New System.Drawing.Size(310, 269)
        Me.Pnl_Input2.Name = "Pnl_Input2"
        Me.Pnl_Input2.Size = New System.Drawing.Size(310, 269)
        Me.Pnl_Input2.TabIndex = 20
        '
        'Pnl_Input1
        '
        Me.Pnl_Input1._BurnoutType = D5072_73_Rev3.Pnl_Input.BurnoutTypeEnum._ACTIVE
        Me.Pnl_Input1._ColdJunctionExternal = Nothing
        Me.Pnl_Input1._ColdJunctionReference = "0"
        Me.Pnl_Input1._ColdJunctionSource = "Internal"
        Me.Pnl_Input1._InputId = "Input"
        Me.Pnl_Input1._Multiplier = 0!
        Me.Pnl_Input1._Offset = CType(0, UInteger)
        Me.Pnl_Input1._Parent = Nothing
        Me.Pnl_Input1._SensorConnection = CType(0, Byte)
        Me.Pnl_Input1._SensorFamily = CType(0, Byte)
        Me.Pnl_Input1._SensorType = CType(0, Byte)
        Me.Pnl_Input1._Tag = "FENDALIO"
        Me.Pnl_Input1._TemperatureScale = GlobalVars.TemperatureEnum.Celsius
        Me.Pnl_Input1.Location = New System.Drawing.Point(46, 30)
        Me.Pnl_Input1.MaximumSize = New System.Drawing.Size(310, 269)
        Me.Pnl_Input1.MinimumSize = New System.Drawing.Size(310, 269)
        Me.Pnl_Input1.Name = "Pnl_Input1"
        Me.Pnl_Input1.Size = New System.Drawing.Size(310, 269)
        Me.Pnl_Input1.TabIndex = 19
        '
        'GB_COMMON_PARAMETERS
        '
        Me.GB_COMMON_PARAMETERS.Controls.Add(Me.Pnl_IntegrationSpeed)
        Me.GB_COMMON_PARAMETERS.Controls.Add(Me.BTN_CALLENDAR_VAN_DUSEN)
        Me.GB_COMMON_PARAMETERS.Controls.Add(Me.BTN_CUSTOM_SENSOR)
        Me.GB_COMMON_PARAMETERS.Location = New System.Drawing.Point(46, 305)
        Me.GB_COMMON_PARAMETERS.Name = "GB_COMMON_PARAMETERS"
        Me.GB_COMMON_PARAMETERS.Size = New System.Drawing.Size(310, 113)
        Me.GB_COMMON_PARAMETERS.TabIndex = 16
        Me.GB_COMMON_PARAMETERS.TabStop = False
        Me.GB_COMMON_PARAMETERS.Text = "Common parameters"
        '
        'Pnl_IntegrationSpeed
        '
        Me.Pnl_IntegrationSpeed._IntegrationSpeed = 0
        Me.Pnl_IntegrationSpeed.BackColor = System.Drawing.Color.Transparent
        Me.Pnl_IntegrationSpeed.Location = New System.Drawing.Point(6, 19)
        Me.Pnl_IntegrationSpeed.MaximumSize = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed.MinimumSize = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed.Name = "Pnl_IntegrationSpeed"
        Me.Pnl_IntegrationSpeed.Size = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed.TabIndex = 15
        '
        'BTN_CALLENDAR_VAN_DUSEN
        '
        Me.BTN_CALLENDAR_VAN_DUSEN.Enabled = False
        Me.BTN_CALLENDAR_VAN_DUSEN.Location = New System.Drawing.Point(8, 80)
        Me.BTN_CALLENDAR_VAN_DUSEN.Name = "BTN_CALLENDAR_VAN_DUSEN"
        Me.BTN_CALLENDAR_VAN_DUSEN.Size = New System.Drawing.Size(186, 23)
        Me.BTN_CALLENDAR_VAN_DUSEN.TabIndex = 12
        Me.BTN_CALLENDAR_VAN_DUSEN.Text = "Callendar-Van Dusen"
        Me.BTN_CALLENDAR_VAN_DUSEN.UseVisualStyleBackColor = True
        '
        'BTN_CUSTOM_SENSOR
        '
        Me.BTN_CUSTOM_SENSOR.Enabled = False
        Me.BTN_CUSTOM_SENSOR.Location = New System.Drawing.Point(8, 53)
        Me.BTN_CUSTOM_SENSOR.Name = "BTN_CUSTOM_SENSOR"
        Me.BTN_CUSTOM_SENSOR.Size = New System.Drawing.Size(186, 23)
        Me.BTN_CUSTOM_SENSOR.TabIndex = 11
        Me.BTN_CUSTOM_SENSOR.Text = "Open custom table"
        Me.BTN_CUSTOM_SENSOR.UseVisualStyleBackColor = True
        '
        'Pnl_CallendarVanDusen
        '
        Me.Pnl_CallendarVanDusen._A_CVD = 0!
        Me.Pnl_CallendarVanDusen._B_CVD = 0!
        Me.Pnl_CallendarVanDusen._C_CVD = 0!
        Me.Pnl_CallendarVanDusen._MinSpan = 0!
        Me.Pnl_CallendarVanDusen._R0 = CType(0, UInteger)
        Me.Pnl_CallendarVanDusen._TMax = CStr(0)
        Me.Pnl_CallendarVanDusen._TMin = CStr(0)
        Me.Pnl_CallendarVanDusen.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_CallendarVanDusen.MaximumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_CallendarVanDusen.MinimumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_CallendarVanDusen.Name = "Pnl_CallendarVanDusen"
        Me.Pnl_CallendarVanDusen.Size = New System.Drawing.Size(752, 449)
        Me.Pnl_CallendarVanDusen.TabIndex = 14
        Me.Pnl_CallendarVanDusen.Visible = False
        '
        'Pnl_Custom
        '
        Me.Pnl_Custom._Parent = Nothing
        Me.Pnl_Custom._SensorFamily = CType(0, Byte)
        Me.Pnl_Custom._Tbl_Values = New Integer(99) {}
        Me.Pnl_Custom._Tmax = 0
        Me.Pnl_Custom._Tmin = 0
        Me.Pnl_Custom._TStep = 0
        Me.Pnl_Custom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl_Custom.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Custom.MaximumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_Custom.MinimumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_Custom.Name = "Pnl_Custom"
        Me.Pnl_Custom.Size = New System.Drawing.Size(752, 449)
        Me.Pnl_Custom.TabIndex = 13
        Me.Pnl_Custom.Visible = False
        '
        'Tab_Outputs
        '
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Output1)
        Me.Tab_Outputs.Controls.Add(Me.LBL_Output_message)
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Output2)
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
        Me.Pnl_Output1._Out_funct = Nothing
        Me.Pnl_Output1._OutputDownScale = "4000.0"
        Me.Pnl_Output1._OutputFaultValue = "22000.0"
        Me.Pnl_Output1._OutputId = "Output1"
        Me.Pnl_Output1._OutputOverRange = "20800.0"
        Me.Pnl_Output1._OutputType = CType(1, Short)
        Me.Pnl_Output1._OutputUnderRange = "3600.0"
        Me.Pnl_Output1._OutputUpScale = "20000.0"
        Me.Pnl_Output1._OutUnit = "[µA]"
        Me.Pnl_Output1._Parent = Nothing
        Me.Pnl_Output1._TemperatureScale = GlobalVars.TemperatureEnum.Celsius
        Me.Pnl_Output1.Location = New System.Drawing.Point(27, 26)
        Me.Pnl_Output1.MaximumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_Output1.MinimumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_Output1.Name = "Pnl_Output1"
        Me.Pnl_Output1.Size = New System.Drawing.Size(325, 416)
        Me.Pnl_Output1.TabIndex = 0
        '
        'LBL_Output_message
        '
        Me.LBL_Output_message.AutoSize = True
        Me.LBL_Output_message.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Output_message.Location = New System.Drawing.Point(427, 420)
        Me.LBL_Output_message.Name = "LBL_Output_message"
        Me.LBL_Output_message.Size = New System.Drawing.Size(201, 13)
        Me.LBL_Output_message.TabIndex = 135
        Me.LBL_Output_message.Text = "Note: Disable Alarm B to enable Output 2"
        Me.LBL_Output_message.Visible = False
        '
        'Pnl_Output2
        '
        Me.Pnl_Output2._DFactor = Nothing
        Me.Pnl_Output2._InputDownScale = "0"
        Me.Pnl_Output2._InputUpScale = "0"
        Me.Pnl_Output2._InUnit = "°C"
        Me.Pnl_Output2._Out_funct = Nothing
        Me.Pnl_Output2._OutputDownScale = "4000.0"
        Me.Pnl_Output2._OutputFaultValue = "22000.0"
        Me.Pnl_Output2._OutputId = "Output2"
        Me.Pnl_Output2._OutputOverRange = "20800.0"
        Me.Pnl_Output2._OutputType = CType(1, Short)
        Me.Pnl_Output2._OutputUnderRange = "3600.0"
        Me.Pnl_Output2._OutputUpScale = "20000.0"
        Me.Pnl_Output2._OutUnit = "[µA]"
        Me.Pnl_Output2._Parent = Nothing
        Me.Pnl_Output2._TemperatureScale = GlobalVars.TemperatureEnum.Celsius
        Me.Pnl_Output2.Location = New System.Drawing.Point(385, 26)
        Me.Pnl_Output2.MaximumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_Output2.MinimumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_Output2.Name = "Pnl_Output2"
        Me.Pnl_Output2.Size = New System.Drawing.Size(325, 416)
        Me.Pnl_Output2.TabIndex = 1
        '
        'Tab_Alarms
        '
        Me.Tab_Alarms.Controls.Add(Me.Pnl_Alarm2)
        Me.Tab_Alarms.Controls.Add(Me.LBL_Note)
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
        Me.Pnl_Alarm2._AlarmContactPosition = D5072_73_Rev3.Pnl_Alarm.AlarmContact.Open
        Me.Pnl_Alarm2._AlarmFault = D5072_73_Rev3.Pnl_Alarm.AlarmFault.Ignore
        Me.Pnl_Alarm2._AlarmFaultMask = D5072_73_Rev3.Pnl_Alarm.AlarmMask.Inactive
        Me.Pnl_Alarm2._AlarmId = "AlarmId"
        Me.Pnl_Alarm2._AlarmLock = D5072_73_Rev3.Pnl_Alarm.AlarmLock.Inactive
        Me.Pnl_Alarm2._AlarmType = D5072_73_Rev3.Pnl_Alarm.AlarmType.None
        Me.Pnl_Alarm2._Alr_funct = Nothing
        Me.Pnl_Alarm2._DelayOff = "0.0"
        Me.Pnl_Alarm2._DelayOn = "0.0"
        Me.Pnl_Alarm2._HighHyst = "0"
        Me.Pnl_Alarm2._HighThr = "0"
        Me.Pnl_Alarm2._LowHyst = "0"
        Me.Pnl_Alarm2._LowThr = "0"
        Me.Pnl_Alarm2._Old_Out_funct = "Old"
        Me.Pnl_Alarm2._Parent = Nothing
        Me.Pnl_Alarm2._TemperatureScale = D5072_73_Rev3.Pnl_Alarm.TemperatureEnum.Celsius
        Me.Pnl_Alarm2._UnitOfMeasure = "Unit"
        Me.Pnl_Alarm2.Location = New System.Drawing.Point(216, 14)
        Me.Pnl_Alarm2.MaximumSize = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm2.MinimumSize = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm2.Name = "Pnl_Alarm2"
        Me.Pnl_Alarm2.Size = New System.Drawing.Size(320, 420)
        Me.Pnl_Alarm2.TabIndex = 2
        '
        'LBL_Note
        '
        Me.LBL_Note.AutoSize = True
        Me.LBL_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Note.Location = New System.Drawing.Point(557, 29)
        Me.LBL_Note.Name = "LBL_Note"
        Me.LBL_Note.Size = New System.Drawing.Size(129, 39)
        Me.LBL_Note.TabIndex = 1
        Me.LBL_Note.Text = "Note:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Output 2 is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when Alarm B is activated"
        Me.LBL_Note.Visible = False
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
        Me.Pnl_Output_Debug._Out2ExpHigh = CType(20000, ULong)
        Me.Pnl_Output_Debug._Out2ExpLow = CType(4000, ULong)
        Me.Pnl_Output_Debug._Out2Forced_Value = CType(0, ULong)
        Me.Pnl_Output_Debug._Out2MeasHigh = CType(20000, ULong)
        Me.Pnl_Output_Debug._Out2MeasLow = CType(4000, ULong)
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
        Me.Pnl_Input_Debug._IN1_RES_STD_EXP_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN1_RES_STD_EXP_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._IN1_RES_STD_MEAS_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN1_RES_STD_MEAS_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._IN1_VLT_STD_EXP_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN1_VLT_STD_EXP_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._IN1_VLT_STD_MEAS_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN1_VLT_STD_MEAS_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._In1Forced_Value = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_EXP_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_EXP_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_MEAS_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_MEAS_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_VLT_STD_EXP_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_VLT_STD_EXP_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_VLT_STD_MEAS_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_VLT_STD_MEAS_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._In2Forced_Value = CType(0, ULong)
        Me.Pnl_Input_Debug.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Input_Debug.MaximumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Input_Debug.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Input_Debug.Name = "Pnl_Input_Debug"
        Me.Pnl_Input_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Pnl_Input_Debug.TabIndex = 0
        '
        'Tab_Monitor_Debug
        '
        Me.Tab_Monitor_Debug.Controls.Add(Me.Pnl_Monitor_Debug)
        Me.Tab_Monitor_Debug.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Monitor_Debug.Name = "Tab_Monitor_Debug"
        Me.Tab_Monitor_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Monitor_Debug.TabIndex = 6
        Me.Tab_Monitor_Debug.Text = "Monitor debug"
        Me.Tab_Monitor_Debug.UseVisualStyleBackColor = True
        '
        'Pnl_Monitor_Debug
        '
        Me.Pnl_Monitor_Debug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Monitor_Debug.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Monitor_Debug.MaximumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Monitor_Debug.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Monitor_Debug.Name = "Pnl_Monitor_Debug"
        Me.Pnl_Monitor_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Pnl_Monitor_Debug.TabIndex = 0
        '
        'lbl_AlarmB
        '
        Me.lbl_AlarmB.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AlarmB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AlarmB.Location = New System.Drawing.Point(462, 352)
        Me.lbl_AlarmB.Name = "lbl_AlarmB"
        Me.lbl_AlarmB.Size = New System.Drawing.Size(250, 50)
        Me.lbl_AlarmB.TabIndex = 127
        Me.lbl_AlarmB.Text = "Note: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Output 2 is disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wh" & _
            "en Alarm B is activated"
        Me.lbl_AlarmB.Visible = False
        '
        'Main_Timer
        '
        Me.Main_Timer.Interval = 500
        '
        'Pnl_D5072_Rev3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_D5072_Rev3"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Configuration.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Tab_Inputs.ResumeLayout(False)
        Me.GB_COMMON_PARAMETERS.ResumeLayout(False)
        Me.Tab_Outputs.ResumeLayout(False)
        Me.Tab_Outputs.PerformLayout()
        Me.Tab_Alarms.ResumeLayout(False)
        Me.Tab_Alarms.PerformLayout()
        Me.Tab_Monitor.ResumeLayout(False)
        Me.Tab_Data_Logger.ResumeLayout(False)
        Me.Tab_Outputs_Debug.ResumeLayout(False)
        Me.Tab_Inputs_Debug.ResumeLayout(False)
        Me.Tab_Monitor_Debug.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents TabControl1 As System.Windows.Forms.TabControl

End Class
