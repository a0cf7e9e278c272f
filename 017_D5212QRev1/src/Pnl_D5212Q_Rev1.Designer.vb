<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_D5212Q_Rev1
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
        Me.Main_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Configuration = New System.Windows.Forms.TabPage()
        Me.Secondary_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Inputs = New System.Windows.Forms.TabPage()
        Me.Pnl_Input3 = New D5212Q_Rev1.Pnl_Input()
        Me.Pnl_Input4 = New D5212Q_Rev1.Pnl_Input()
        Me.Pnl_Input2 = New D5212Q_Rev1.Pnl_Input()
        Me.Pnl_Input1 = New D5212Q_Rev1.Pnl_Input()
        Me.Tab_Outputs = New System.Windows.Forms.TabPage()
        Me.Pnl_Output4 = New D5212Q_Rev1.Pnl_Output()
        Me.Pnl_Output3 = New D5212Q_Rev1.Pnl_Output()
        Me.Pnl_Output2 = New D5212Q_Rev1.Pnl_Output()
        Me.Pnl_Output1 = New D5212Q_Rev1.Pnl_Output()
        Me.Pnl_Fault_on_bus1 = New D5212Q_Rev1.Pnl_Fault_on_bus()
        Me.Tab_Alarm = New System.Windows.Forms.TabPage()
        Me.Pnl_Alarm1 = New D5212Q_Rev1.Pnl_Alarm()
        Me.Tab_Monitor = New System.Windows.Forms.TabPage()
        Me.Pnl_Chart = New D5212Q_Rev1.Pnl_Chart()
        Me.Pnl_Monitor = New D5212Q_Rev1.Pnl_Monitor()
        Me.Tab_Data_Logger = New System.Windows.Forms.TabPage()
        Me.Pnl_Logger = New D5212Q_Rev1.Pnl_Logger()
        Me.Tab_Calibration = New System.Windows.Forms.TabPage()
        Me.Pnl_Calibration = New D5212Q_Rev1.Pnl_Calibration()
        Me.Tab_Debug = New System.Windows.Forms.TabPage()
        Me.Pnl_Debug = New D5212Q_Rev1.Pnl_Debug()
        Me.D5212Q_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TM_LED = New System.Windows.Forms.Timer(Me.components)
        Me.Main_Tab.SuspendLayout()
        Me.Tab_Configuration.SuspendLayout()
        Me.Secondary_Tab.SuspendLayout()
        Me.Tab_Inputs.SuspendLayout()
        Me.Tab_Outputs.SuspendLayout()
        Me.Tab_Alarm.SuspendLayout()
        Me.Tab_Monitor.SuspendLayout()
        Me.Tab_Data_Logger.SuspendLayout()
        Me.Tab_Calibration.SuspendLayout()
        Me.Tab_Debug.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Tab
        '
        Me.Main_Tab.Controls.Add(Me.Tab_Configuration)
        Me.Main_Tab.Controls.Add(Me.Tab_Monitor)
        Me.Main_Tab.Controls.Add(Me.Tab_Data_Logger)
        Me.Main_Tab.Controls.Add(Me.Tab_Calibration)
        Me.Main_Tab.Controls.Add(Me.Tab_Debug)
        Me.Main_Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Tab.Location = New System.Drawing.Point(0, 0)
        Me.Main_Tab.Name = "Main_Tab"
        Me.Main_Tab.SelectedIndex = 0
        Me.Main_Tab.Size = New System.Drawing.Size(785, 510)
        Me.Main_Tab.TabIndex = 0
        '
        'Tab_Configuration
        '
        Me.Tab_Configuration.Controls.Add(Me.Secondary_Tab)
        Me.Tab_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Configuration.Name = "Tab_Configuration"
        Me.Tab_Configuration.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Configuration.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Configuration.TabIndex = 0
        Me.Tab_Configuration.Text = "Configuration"
        Me.Tab_Configuration.UseVisualStyleBackColor = True
        '
        'Secondary_Tab
        '
        Me.Secondary_Tab.Controls.Add(Me.Tab_Inputs)
        Me.Secondary_Tab.Controls.Add(Me.Tab_Outputs)
        Me.Secondary_Tab.Controls.Add(Me.Tab_Alarm)
        Me.Secondary_Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Secondary_Tab.Location = New System.Drawing.Point(3, 3)
        Me.Secondary_Tab.Name = "Secondary_Tab"
        Me.Secondary_Tab.SelectedIndex = 0
        Me.Secondary_Tab.Size = New System.Drawing.Size(771, 478)
        Me.Secondary_Tab.TabIndex = 0
        '
        'Tab_Inputs
        '
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input3)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input4)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input2)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input1)
        Me.Tab_Inputs.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Inputs.Name = "Tab_Inputs"
        Me.Tab_Inputs.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Inputs.Size = New System.Drawing.Size(763, 452)
        Me.Tab_Inputs.TabIndex = 0
        Me.Tab_Inputs.Text = "Inputs"
        Me.Tab_Inputs.UseVisualStyleBackColor = True
        '
        'Pnl_Input3
        '
        Me.Pnl_Input3._HighThr = "2"
        Me.Pnl_Input3._InputId = "Input 3"
        Me.Pnl_Input3._LowThr = "1"
        Me.Pnl_Input3._ModuleTag = "Input 3"
        Me.Pnl_Input3._OutOfRange = CType(0, Byte)
        Me.Pnl_Input3._Parent = Nothing
        Me.Pnl_Input3.Location = New System.Drawing.Point(169, 233)
        Me.Pnl_Input3.Name = "Pnl_Input3"
        Me.Pnl_Input3.Size = New System.Drawing.Size(200, 186)
        Me.Pnl_Input3.TabIndex = 3
        '
        'Pnl_Input4
        '
        Me.Pnl_Input4._HighThr = "2"
        Me.Pnl_Input4._InputId = "Input 4"
        Me.Pnl_Input4._LowThr = "1"
        Me.Pnl_Input4._ModuleTag = "Input 4"
        Me.Pnl_Input4._OutOfRange = CType(0, Byte)
        Me.Pnl_Input4._Parent = Nothing
        Me.Pnl_Input4.Location = New System.Drawing.Point(393, 233)
        Me.Pnl_Input4.Name = "Pnl_Input4"
        Me.Pnl_Input4.Size = New System.Drawing.Size(200, 186)
        Me.Pnl_Input4.TabIndex = 2
        '
        'Pnl_Input2
        '
        Me.Pnl_Input2._HighThr = "2"
        Me.Pnl_Input2._InputId = "Input 2"
        Me.Pnl_Input2._LowThr = "1"
        Me.Pnl_Input2._ModuleTag = "Input 2"
        Me.Pnl_Input2._OutOfRange = CType(0, Byte)
        Me.Pnl_Input2._Parent = Nothing
        Me.Pnl_Input2.Location = New System.Drawing.Point(393, 33)
        Me.Pnl_Input2.Name = "Pnl_Input2"
        Me.Pnl_Input2.Size = New System.Drawing.Size(200, 186)
        Me.Pnl_Input2.TabIndex = 1
        '
        'Pnl_Input1
        '
        Me.Pnl_Input1._HighThr = "2"
        Me.Pnl_Input1._InputId = "Input 1"
        Me.Pnl_Input1._LowThr = "1"
        Me.Pnl_Input1._ModuleTag = "Input 1"
        Me.Pnl_Input1._OutOfRange = CType(0, Byte)
        Me.Pnl_Input1._Parent = Nothing
        Me.Pnl_Input1.Location = New System.Drawing.Point(169, 33)
        Me.Pnl_Input1.Name = "Pnl_Input1"
        Me.Pnl_Input1.Size = New System.Drawing.Size(200, 186)
        Me.Pnl_Input1.TabIndex = 0
        '
        'Tab_Outputs
        '
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Output4)
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Output3)
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Output2)
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Output1)
        Me.Tab_Outputs.Controls.Add(Me.Pnl_Fault_on_bus1)
        Me.Tab_Outputs.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Outputs.Name = "Tab_Outputs"
        Me.Tab_Outputs.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Outputs.Size = New System.Drawing.Size(763, 452)
        Me.Tab_Outputs.TabIndex = 1
        Me.Tab_Outputs.Text = "Outputs"
        Me.Tab_Outputs.UseVisualStyleBackColor = True
        '
        'Pnl_Output4
        '
        Me.Pnl_Output4._Input_A_Selector = D5212Q_Rev1.Pnl_Output.InSelector.Input4
        Me.Pnl_Output4._Input_B_Selector = D5212Q_Rev1.Pnl_Output.InSelector.None
        Me.Pnl_Output4._InputDownScale = "4000"
        Me.Pnl_Output4._InputUpScale = "20000"
        Me.Pnl_Output4._Operation_Type = D5212Q_Rev1.Pnl_Output.Operations.None
        Me.Pnl_Output4._OutputDownScale = "4000"
        Me.Pnl_Output4._OutputFault = D5212Q_Rev1.Pnl_Output.OutputFault.Active
        Me.Pnl_Output4._OutputFaultValue = "22000"
        Me.Pnl_Output4._OutputId = "Output 4"
        Me.Pnl_Output4._OutputOverRange = "20800"
        Me.Pnl_Output4._OutputType = D5212Q_Rev1.Pnl_Output.OutputType.Source_4_20
        Me.Pnl_Output4._OutputUnderRange = "3600"
        Me.Pnl_Output4._OutputUpScale = "20000"
        Me.Pnl_Output4._Parent = Nothing
        Me.Pnl_Output4._UnitOfMeasure = Nothing
        Me.Pnl_Output4.Location = New System.Drawing.Point(386, 206)
        Me.Pnl_Output4.Name = "Pnl_Output4"
        Me.Pnl_Output4.Size = New System.Drawing.Size(295, 200)
        Me.Pnl_Output4.TabIndex = 8
        '
        'Pnl_Output3
        '
        Me.Pnl_Output3._Input_A_Selector = D5212Q_Rev1.Pnl_Output.InSelector.Input3
        Me.Pnl_Output3._Input_B_Selector = D5212Q_Rev1.Pnl_Output.InSelector.None
        Me.Pnl_Output3._InputDownScale = "4000"
        Me.Pnl_Output3._InputUpScale = "20000"
        Me.Pnl_Output3._Operation_Type = D5212Q_Rev1.Pnl_Output.Operations.None
        Me.Pnl_Output3._OutputDownScale = "4000"
        Me.Pnl_Output3._OutputFault = D5212Q_Rev1.Pnl_Output.OutputFault.Active
        Me.Pnl_Output3._OutputFaultValue = "22000"
        Me.Pnl_Output3._OutputId = "Output 3"
        Me.Pnl_Output3._OutputOverRange = "20800"
        Me.Pnl_Output3._OutputType = D5212Q_Rev1.Pnl_Output.OutputType.Source_4_20
        Me.Pnl_Output3._OutputUnderRange = "3600"
        Me.Pnl_Output3._OutputUpScale = "20000"
        Me.Pnl_Output3._Parent = Nothing
        Me.Pnl_Output3._UnitOfMeasure = Nothing
        Me.Pnl_Output3.Location = New System.Drawing.Point(81, 206)
        Me.Pnl_Output3.Name = "Pnl_Output3"
        Me.Pnl_Output3.Size = New System.Drawing.Size(295, 200)
        Me.Pnl_Output3.TabIndex = 7
        '
        'Pnl_Output2
        '
        Me.Pnl_Output2._Input_A_Selector = D5212Q_Rev1.Pnl_Output.InSelector.Input2
        Me.Pnl_Output2._Input_B_Selector = D5212Q_Rev1.Pnl_Output.InSelector.None
        Me.Pnl_Output2._InputDownScale = "4000"
        Me.Pnl_Output2._InputUpScale = "20000"
        Me.Pnl_Output2._Operation_Type = D5212Q_Rev1.Pnl_Output.Operations.None
        Me.Pnl_Output2._OutputDownScale = "4000"
        Me.Pnl_Output2._OutputFault = D5212Q_Rev1.Pnl_Output.OutputFault.Active
        Me.Pnl_Output2._OutputFaultValue = "22000"
        Me.Pnl_Output2._OutputId = "Output 2"
        Me.Pnl_Output2._OutputOverRange = "20800"
        Me.Pnl_Output2._OutputType = D5212Q_Rev1.Pnl_Output.OutputType.Source_4_20
        Me.Pnl_Output2._OutputUnderRange = "3600"
        Me.Pnl_Output2._OutputUpScale = "20000"
        Me.Pnl_Output2._Parent = Nothing
        Me.Pnl_Output2._UnitOfMeasure = Nothing
        Me.Pnl_Output2.Location = New System.Drawing.Point(386, 5)
        Me.Pnl_Output2.Name = "Pnl_Output2"
        Me.Pnl_Output2.Size = New System.Drawing.Size(295, 200)
        Me.Pnl_Output2.TabIndex = 6
        '
        'Pnl_Output1
        '
        Me.Pnl_Output1._Input_A_Selector = D5212Q_Rev1.Pnl_Output.InSelector.Input1
        Me.Pnl_Output1._Input_B_Selector = D5212Q_Rev1.Pnl_Output.InSelector.None
        Me.Pnl_Output1._InputDownScale = "4000"
        Me.Pnl_Output1._InputUpScale = "20000"
        Me.Pnl_Output1._Operation_Type = D5212Q_Rev1.Pnl_Output.Operations.None
        Me.Pnl_Output1._OutputDownScale = "4000"
        Me.Pnl_Output1._OutputFault = D5212Q_Rev1.Pnl_Output.OutputFault.Active
        Me.Pnl_Output1._OutputFaultValue = "22000"
        Me.Pnl_Output1._OutputId = "Output1"
        Me.Pnl_Output1._OutputOverRange = "20800"
        Me.Pnl_Output1._OutputType = D5212Q_Rev1.Pnl_Output.OutputType.Source_4_20
        Me.Pnl_Output1._OutputUnderRange = "3600"
        Me.Pnl_Output1._OutputUpScale = "20000"
        Me.Pnl_Output1._Parent = Nothing
        Me.Pnl_Output1._UnitOfMeasure = Nothing
        Me.Pnl_Output1.Location = New System.Drawing.Point(81, 5)
        Me.Pnl_Output1.Name = "Pnl_Output1"
        Me.Pnl_Output1.Size = New System.Drawing.Size(295, 200)
        Me.Pnl_Output1.TabIndex = 5
        '
        'Pnl_Fault_on_bus1
        '
        Me.Pnl_Fault_on_bus1._FltBusSelector = D5212Q_Rev1.Pnl_Fault_on_bus.FltSelector.Input1
        Me.Pnl_Fault_on_bus1._Parent = Nothing
        Me.Pnl_Fault_on_bus1.Location = New System.Drawing.Point(81, 407)
        Me.Pnl_Fault_on_bus1.Name = "Pnl_Fault_on_bus1"
        Me.Pnl_Fault_on_bus1.Size = New System.Drawing.Size(600, 40)
        Me.Pnl_Fault_on_bus1.TabIndex = 4
        '
        'Tab_Alarm
        '
        Me.Tab_Alarm.Controls.Add(Me.Pnl_Alarm1)
        Me.Tab_Alarm.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Alarm.Name = "Tab_Alarm"
        Me.Tab_Alarm.Size = New System.Drawing.Size(763, 452)
        Me.Tab_Alarm.TabIndex = 2
        Me.Tab_Alarm.Text = "Alarm"
        Me.Tab_Alarm.UseVisualStyleBackColor = True
        '
        'Pnl_Alarm1
        '
        Me.Pnl_Alarm1._AlarmContactPosition = D5212Q_Rev1.Pnl_Alarm.AlarmContact.Open
        Me.Pnl_Alarm1._AlarmFault = D5212Q_Rev1.Pnl_Alarm.AlarmFault.Ignore
        Me.Pnl_Alarm1._AlarmFaultMask = D5212Q_Rev1.Pnl_Alarm.AlarmMask.Inactive
        Me.Pnl_Alarm1._AlarmId = "Alarm 1"
        Me.Pnl_Alarm1._AlarmLock = D5212Q_Rev1.Pnl_Alarm.AlarmLock.Inactive
        Me.Pnl_Alarm1._AlarmType = D5212Q_Rev1.Pnl_Alarm.AlarmType.None
        Me.Pnl_Alarm1._Alr_IN_A_Selector = D5212Q_Rev1.Pnl_Alarm.InputSelector.Input_1
        Me.Pnl_Alarm1._Alr_IN_B_Selector = D5212Q_Rev1.Pnl_Alarm.InputSelector.Input_1
        Me.Pnl_Alarm1._DelayOff = "0.0"
        Me.Pnl_Alarm1._DelayOn = "0.0"
        Me.Pnl_Alarm1._HighHyst = "0.0"
        Me.Pnl_Alarm1._HighThr = "0.0"
        Me.Pnl_Alarm1._LowHyst = "0.0"
        Me.Pnl_Alarm1._LowThr = "0.0"
        Me.Pnl_Alarm1._Operation_Type = D5212Q_Rev1.Pnl_Alarm.Operations.None
        Me.Pnl_Alarm1._Parent = Nothing
        Me.Pnl_Alarm1._UnitOfMeasure = "[µA]"
        Me.Pnl_Alarm1.Location = New System.Drawing.Point(224, 21)
        Me.Pnl_Alarm1.Name = "Pnl_Alarm1"
        Me.Pnl_Alarm1.Size = New System.Drawing.Size(315, 410)
        Me.Pnl_Alarm1.TabIndex = 0
        '
        'Tab_Monitor
        '
        Me.Tab_Monitor.Controls.Add(Me.Pnl_Chart)
        Me.Tab_Monitor.Controls.Add(Me.Pnl_Monitor)
        Me.Tab_Monitor.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Monitor.Name = "Tab_Monitor"
        Me.Tab_Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Monitor.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Monitor.TabIndex = 1
        Me.Tab_Monitor.Text = "Monitor"
        Me.Tab_Monitor.UseVisualStyleBackColor = True
        '
        'Pnl_Chart
        '
        Me.Pnl_Chart._CustomSettings = False
        Me.Pnl_Chart._NSamples = CType(0, ULong)
        Me.Pnl_Chart._Parent = Nothing
        Me.Pnl_Chart._Serie_name = "Current"
        Me.Pnl_Chart._Title = "D5212Q"
        Me.Pnl_Chart._X_Axis_Interval = 5.0R
        Me.Pnl_Chart._X_Axis_label = "X label"
        Me.Pnl_Chart._X_Axis_LowerLimit = 0.0R
        Me.Pnl_Chart._X_Axis_MajorGrid = 10.0R
        Me.Pnl_Chart._X_Axis_MinorGrid = 5.0R
        Me.Pnl_Chart._X_Axis_UpperLimit = 180.0R
        Me.Pnl_Chart._Y_Axis_Interval = 5.0R
        Me.Pnl_Chart._Y_Axis_label = "Y label"
        Me.Pnl_Chart._Y_Axis_LowerLimit = 0.0R
        Me.Pnl_Chart._Y_Axis_MajorGrid = 10.0R
        Me.Pnl_Chart._Y_Axis_MinorGrid = 5.0R
        Me.Pnl_Chart._Y_Axis_UpperLimit = 100.0R
        Me.Pnl_Chart.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pnl_Chart.Location = New System.Drawing.Point(3, 115)
        Me.Pnl_Chart.Name = "Pnl_Chart"
        Me.Pnl_Chart.Size = New System.Drawing.Size(771, 366)
        Me.Pnl_Chart.TabIndex = 2
        '
        'Pnl_Monitor
        '
        Me.Pnl_Monitor._ALR1_Status = D5212Q_Rev1.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._Flt1_status = D5212Q_Rev1.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._Flt2_status = D5212Q_Rev1.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._Flt3_status = D5212Q_Rev1.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._Flt4_status = D5212Q_Rev1.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._IN1_MEAS = 0
        Me.Pnl_Monitor._IN2_MEAS = 0
        Me.Pnl_Monitor._IN3_MEAS = 0
        Me.Pnl_Monitor._IN4_MEAS = 0
        Me.Pnl_Monitor._OUT1_VIRTUAL = 0
        Me.Pnl_Monitor._OUT2_VIRTUAL = 0
        Me.Pnl_Monitor._OUT3_VIRTUAL = 0
        Me.Pnl_Monitor._OUT4_VIRTUAL = 0
        Me.Pnl_Monitor._Parent = Nothing
        Me.Pnl_Monitor.Location = New System.Drawing.Point(6, 6)
        Me.Pnl_Monitor.Name = "Pnl_Monitor"
        Me.Pnl_Monitor.Size = New System.Drawing.Size(760, 110)
        Me.Pnl_Monitor.TabIndex = 1
        '
        'Tab_Data_Logger
        '
        Me.Tab_Data_Logger.Controls.Add(Me.Pnl_Logger)
        Me.Tab_Data_Logger.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Data_Logger.Name = "Tab_Data_Logger"
        Me.Tab_Data_Logger.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Data_Logger.TabIndex = 2
        Me.Tab_Data_Logger.Text = "Data logger"
        Me.Tab_Data_Logger.UseVisualStyleBackColor = True
        '
        'Pnl_Logger
        '
        Me.Pnl_Logger._Parent = Nothing
        Me.Pnl_Logger._UnitOfMeasure = Nothing
        Me.Pnl_Logger.Location = New System.Drawing.Point(35, 25)
        Me.Pnl_Logger.Name = "Pnl_Logger"
        Me.Pnl_Logger.Size = New System.Drawing.Size(703, 460)
        Me.Pnl_Logger.TabIndex = 0
        '
        'Tab_Calibration
        '
        Me.Tab_Calibration.Controls.Add(Me.Pnl_Calibration)
        Me.Tab_Calibration.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Calibration.Name = "Tab_Calibration"
        Me.Tab_Calibration.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Calibration.TabIndex = 3
        Me.Tab_Calibration.Text = "Calibration"
        Me.Tab_Calibration.UseVisualStyleBackColor = True
        '
        'Pnl_Calibration
        '
        Me.Pnl_Calibration._IN1_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._IN1_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN1_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._IN1_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN1_Value = 0
        Me.Pnl_Calibration._IN2_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._IN2_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN2_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._IN2_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN2_Value = 0
        Me.Pnl_Calibration._IN3_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._IN3_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN3_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._IN3_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN3_Value = 0
        Me.Pnl_Calibration._IN4_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._IN4_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN4_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._IN4_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._IN4_Value = 0
        Me.Pnl_Calibration._OUT1_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT1_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._OUT1_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT1_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._OUT2_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT2_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._OUT2_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT2_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._OUT3_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT3_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._OUT3_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT3_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._OUT4_Frc_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT4_Frc_Low = CType(40000, Long)
        Me.Pnl_Calibration._OUT4_Meas_High = CType(200000, Long)
        Me.Pnl_Calibration._OUT4_Meas_Low = CType(40000, Long)
        Me.Pnl_Calibration._Parent = Nothing
        Me.Pnl_Calibration.Location = New System.Drawing.Point(11, 0)
        Me.Pnl_Calibration.Name = "Pnl_Calibration"
        Me.Pnl_Calibration.Size = New System.Drawing.Size(750, 400)
        Me.Pnl_Calibration.TabIndex = 0
        '
        'Tab_Debug
        '
        Me.Tab_Debug.Controls.Add(Me.Pnl_Debug)
        Me.Tab_Debug.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Debug.Name = "Tab_Debug"
        Me.Tab_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Debug.TabIndex = 4
        Me.Tab_Debug.Text = "Debug"
        Me.Tab_Debug.UseVisualStyleBackColor = True
        '
        'Pnl_Debug
        '
        Me.Pnl_Debug._Alr_FRC_Status = CType(0, Byte)
        Me.Pnl_Debug._Alr_Switch = CType(0, Byte)
        Me.Pnl_Debug._Alr_Virtual_Value = CType(0, Byte)
        Me.Pnl_Debug._CommErrors = 0
        Me.Pnl_Debug._In1_Frc_Value = "0"
        Me.Pnl_Debug._In1_Switch = CType(0, Byte)
        Me.Pnl_Debug._In1_Value = "0"
        Me.Pnl_Debug._In2_Frc_Value = "0"
        Me.Pnl_Debug._In2_Switch = CType(0, Byte)
        Me.Pnl_Debug._In2_Value = "0"
        Me.Pnl_Debug._In3_Frc_Value = "0"
        Me.Pnl_Debug._In3_Switch = CType(0, Byte)
        Me.Pnl_Debug._In3_Value = "0"
        Me.Pnl_Debug._In4_Frc_Value = "0"
        Me.Pnl_Debug._In4_Switch = CType(0, Byte)
        Me.Pnl_Debug._In4_Value = "0"
        Me.Pnl_Debug._Led_Alr = CType(0, Byte)
        Me.Pnl_Debug._Led_FLT_ON_BUS = CType(0, Byte)
        Me.Pnl_Debug._Led_FLT1 = CType(0, Byte)
        Me.Pnl_Debug._Led_FLT2 = CType(0, Byte)
        Me.Pnl_Debug._Led_FLT3 = CType(0, Byte)
        Me.Pnl_Debug._Led_FLT4 = CType(0, Byte)
        Me.Pnl_Debug._Led_Green = CType(0, Byte)
        Me.Pnl_Debug._Led_Switch = CType(0, Byte)
        Me.Pnl_Debug._ModBusErrors = 0
        Me.Pnl_Debug._Out1_Frc_Value = CType(0, Byte)
        Me.Pnl_Debug._Out1_Switch = CType(0, Byte)
        Me.Pnl_Debug._Out2_Frc_Value = CType(0, Byte)
        Me.Pnl_Debug._Out2_Switch = CType(0, Byte)
        Me.Pnl_Debug._Out3_Frc_Value = CType(0, Byte)
        Me.Pnl_Debug._Out3_Switch = CType(0, Byte)
        Me.Pnl_Debug._Out4_Frc_Value = CType(0, Byte)
        Me.Pnl_Debug._Out4_Switch = CType(0, Byte)
        Me.Pnl_Debug._Parent = Nothing
        Me.Pnl_Debug.Enabled = False
        Me.Pnl_Debug.Location = New System.Drawing.Point(1, 20)
        Me.Pnl_Debug.Name = "Pnl_Debug"
        Me.Pnl_Debug.Size = New System.Drawing.Size(772, 350)
        Me.Pnl_Debug.TabIndex = 0
        '
        'D5212Q_Timer
        '
        Me.D5212Q_Timer.Interval = 500
        '
        'TM_LED
        '
        Me.TM_LED.Interval = 500
        '
        'Pnl_D5212Q_Rev1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Main_Tab)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_D5212Q_Rev1"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.Main_Tab.ResumeLayout(False)
        Me.Tab_Configuration.ResumeLayout(False)
        Me.Secondary_Tab.ResumeLayout(False)
        Me.Tab_Inputs.ResumeLayout(False)
        Me.Tab_Outputs.ResumeLayout(False)
        Me.Tab_Alarm.ResumeLayout(False)
        Me.Tab_Monitor.ResumeLayout(False)
        Me.Tab_Data_Logger.ResumeLayout(False)
        Me.Tab_Calibration.ResumeLayout(False)
        Me.Tab_Debug.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents Secondary_Tab As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Inputs As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Outputs As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Alarm As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Monitor As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Data_Logger As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Calibration As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Debug As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_Input1 As D5212Q_Rev1.Pnl_Input
    Friend WithEvents Pnl_Input3 As D5212Q_Rev1.Pnl_Input
    Friend WithEvents Pnl_Input4 As D5212Q_Rev1.Pnl_Input
    Friend WithEvents Pnl_Input2 As D5212Q_Rev1.Pnl_Input
    Friend WithEvents Pnl_Fault_on_bus1 As D5212Q_Rev1.Pnl_Fault_on_bus
    Friend WithEvents Pnl_Alarm1 As D5212Q_Rev1.Pnl_Alarm
    Friend WithEvents Pnl_Logger As D5212Q_Rev1.Pnl_Logger
    Public WithEvents D5212Q_Timer As System.Windows.Forms.Timer
    Friend WithEvents Pnl_Debug As D5212Q_Rev1.Pnl_Debug
    Friend WithEvents Pnl_Monitor As D5212Q_Rev1.Pnl_Monitor
    Friend WithEvents Pnl_Chart As D5212Q_Rev1.Pnl_Chart
    Friend WithEvents Pnl_Output4 As D5212Q_Rev1.Pnl_Output
    Friend WithEvents Pnl_Output3 As D5212Q_Rev1.Pnl_Output
    Friend WithEvents Pnl_Output2 As D5212Q_Rev1.Pnl_Output
    Friend WithEvents Pnl_Output1 As D5212Q_Rev1.Pnl_Output
    Public WithEvents Pnl_Calibration As D5212Q_Rev1.Pnl_Calibration
    Friend WithEvents TM_LED As System.Windows.Forms.Timer
    Public WithEvents Main_Tab As System.Windows.Forms.TabControl

End Class
