<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_D5254S_Rev4
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Main_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_Configuration = New System.Windows.Forms.TabPage()
        Me.Secondary_Tab = New System.Windows.Forms.TabControl()
        Me.Tab_InOut = New System.Windows.Forms.TabPage()
        Me.Pnl_Output = New D5254S_Rev4.Pnl_Output()
        Me.Pnl_Input = New D5254S_Rev4.Pnl_Input()
        Me.Tab_Alarms = New System.Windows.Forms.TabPage()
        Me.Pnl_AlarmB = New D5254S_Rev4.Pnl_Alarm()
        Me.Pnl_AlarmA = New D5254S_Rev4.Pnl_Alarm()
        Me.Tab_Monitor = New System.Windows.Forms.TabPage()
        Me.Pnl_Monitor = New D5254S_Rev4.Pnl_Monitor()
        Me.Pnl_Chart = New D5254S_Rev4.Pnl_Chart()
        Me.Tab_Data_Logger = New System.Windows.Forms.TabPage()
        Me.Pnl_Logger = New D5254S_Rev4.Pnl_Logger()
        Me.Tab_Calibration = New System.Windows.Forms.TabPage()
        Me.Pnl_Calibration = New D5254S_Rev4.Pnl_Calibration()
        Me.Tab_Debug = New System.Windows.Forms.TabPage()
        Me.Pnl_Debug = New D5254S_Rev4.Pnl_Debug()
        Me.D5254S_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TM_LED = New System.Windows.Forms.Timer(Me.components)
        Me.Pnl_Maintenance = New D5254S_Rev4.Pnl_Maintenance()
        Me.Main_Tab.SuspendLayout()
        Me.Tab_Configuration.SuspendLayout()
        Me.Secondary_Tab.SuspendLayout()
        Me.Tab_InOut.SuspendLayout()
        Me.Tab_Alarms.SuspendLayout()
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
        Me.Main_Tab.MaximumSize = New System.Drawing.Size(785, 510)
        Me.Main_Tab.MinimumSize = New System.Drawing.Size(785, 510)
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
        Me.Secondary_Tab.Controls.Add(Me.Tab_InOut)
        Me.Secondary_Tab.Controls.Add(Me.Tab_Alarms)
        Me.Secondary_Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Secondary_Tab.Location = New System.Drawing.Point(3, 3)
        Me.Secondary_Tab.MaximumSize = New System.Drawing.Size(760, 475)
        Me.Secondary_Tab.MinimumSize = New System.Drawing.Size(760, 475)
        Me.Secondary_Tab.Name = "Secondary_Tab"
        Me.Secondary_Tab.SelectedIndex = 0
        Me.Secondary_Tab.Size = New System.Drawing.Size(760, 475)
        Me.Secondary_Tab.TabIndex = 0
        '
        'Tab_InOut
        '
        Me.Tab_InOut.Controls.Add(Me.Pnl_Output)
        Me.Tab_InOut.Controls.Add(Me.Pnl_Input)
        Me.Tab_InOut.Location = New System.Drawing.Point(4, 22)
        Me.Tab_InOut.Name = "Tab_InOut"
        Me.Tab_InOut.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_InOut.Size = New System.Drawing.Size(752, 449)
        Me.Tab_InOut.TabIndex = 0
        Me.Tab_InOut.Text = "Inputs and output"
        Me.Tab_InOut.UseVisualStyleBackColor = True
        '
        'Pnl_Output
        '
        Me.Pnl_Output._InputDownScale = "10"
        Me.Pnl_Output._InputUpScale = "20"
        Me.Pnl_Output._OutputDownScale = "4000"
        Me.Pnl_Output._OutputFault = D5254S_Rev4.Pnl_Output.OutputFault.Incative
        Me.Pnl_Output._OutputFaultValue = "0"
        Me.Pnl_Output._OutputId = "Output"
        Me.Pnl_Output._OutputOverRange = "20800"
        Me.Pnl_Output._OutputType = D5254S_Rev4.Pnl_Output.OutputType.Sink_Custom
        Me.Pnl_Output._OutputUnderRange = "0"
        Me.Pnl_Output._OutputUpScale = "0"
        Me.Pnl_Output._Parent = Nothing
        Me.Pnl_Output._UnitOfMeasure = ""
        Me.Pnl_Output.Location = New System.Drawing.Point(388, 50)
        Me.Pnl_Output.Name = "Pnl_Output"
        Me.Pnl_Output.Size = New System.Drawing.Size(345, 345)
        Me.Pnl_Output.TabIndex = 1
        '
        'Pnl_Input
        '
        Me.Pnl_Input._HighThr = "0"
        Me.Pnl_Input._InputConversion = D5254S_Rev4.Pnl_Input.InConversion.Linear
        Me.Pnl_Input._InputId = "Input"
        Me.Pnl_Input._InputRange = "Current 0/4 ÷ 20 mA"
        Me.Pnl_Input._InputType = D5254S_Rev4.Pnl_Input.InType.CURRENT
        Me.Pnl_Input._LowThr = "0"
        Me.Pnl_Input._ModuleTag = Nothing
        Me.Pnl_Input._OutOfRange = CType(0, Byte)
        Me.Pnl_Input._Parent = Nothing
        Me.Pnl_Input._UnitOfMeasure = Nothing
        Me.Pnl_Input.Location = New System.Drawing.Point(19, 53)
        Me.Pnl_Input.Name = "Pnl_Input"
        Me.Pnl_Input.Size = New System.Drawing.Size(345, 345)
        Me.Pnl_Input.TabIndex = 2
        '
        'Tab_Alarms
        '
        Me.Tab_Alarms.Controls.Add(Me.Pnl_AlarmB)
        Me.Tab_Alarms.Controls.Add(Me.Pnl_AlarmA)
        Me.Tab_Alarms.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Alarms.Name = "Tab_Alarms"
        Me.Tab_Alarms.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Alarms.Size = New System.Drawing.Size(752, 449)
        Me.Tab_Alarms.TabIndex = 1
        Me.Tab_Alarms.Text = "Alarms "
        Me.Tab_Alarms.UseVisualStyleBackColor = True
        '
        'Pnl_AlarmB
        '
        Me.Pnl_AlarmB._AlarmContactPosition = D5254S_Rev4.Pnl_Alarm.AlarmContact.Open
        Me.Pnl_AlarmB._AlarmFault = D5254S_Rev4.Pnl_Alarm.AlarmFault.Ignore
        Me.Pnl_AlarmB._AlarmFaultMask = D5254S_Rev4.Pnl_Alarm.AlarmMask.Inactive
        Me.Pnl_AlarmB._AlarmId = "Alarm 2"
        Me.Pnl_AlarmB._AlarmLock = D5254S_Rev4.Pnl_Alarm.AlarmLock.Inactive
        Me.Pnl_AlarmB._AlarmType = D5254S_Rev4.Pnl_Alarm.AlarmType.None
        Me.Pnl_AlarmB._Alr_Ack = D5254S_Rev4.Pnl_Alarm.AlarmAck.Ignore
        Me.Pnl_AlarmB._DelayOff = "0"
        Me.Pnl_AlarmB._DelayOn = "0"
        Me.Pnl_AlarmB._HighHyst = "0"
        Me.Pnl_AlarmB._HighThr = "0"
        Me.Pnl_AlarmB._LowHyst = "0"
        Me.Pnl_AlarmB._LowThr = "0"
        Me.Pnl_AlarmB._Parent = Nothing
        Me.Pnl_AlarmB._UnitOfMeasure = Nothing
        Me.Pnl_AlarmB.Location = New System.Drawing.Point(399, 18)
        Me.Pnl_AlarmB.Name = "Pnl_AlarmB"
        Me.Pnl_AlarmB.Size = New System.Drawing.Size(315, 410)
        Me.Pnl_AlarmB.TabIndex = 1
        '
        'Pnl_AlarmA
        '
        Me.Pnl_AlarmA._AlarmContactPosition = D5254S_Rev4.Pnl_Alarm.AlarmContact.Open
        Me.Pnl_AlarmA._AlarmFault = D5254S_Rev4.Pnl_Alarm.AlarmFault.Ignore
        Me.Pnl_AlarmA._AlarmFaultMask = D5254S_Rev4.Pnl_Alarm.AlarmMask.Inactive
        Me.Pnl_AlarmA._AlarmId = "Alarm1"
        Me.Pnl_AlarmA._AlarmLock = D5254S_Rev4.Pnl_Alarm.AlarmLock.Inactive
        Me.Pnl_AlarmA._AlarmType = D5254S_Rev4.Pnl_Alarm.AlarmType.None
        Me.Pnl_AlarmA._Alr_Ack = D5254S_Rev4.Pnl_Alarm.AlarmAck.Ignore
        Me.Pnl_AlarmA._DelayOff = "0"
        Me.Pnl_AlarmA._DelayOn = "0"
        Me.Pnl_AlarmA._HighHyst = "0"
        Me.Pnl_AlarmA._HighThr = "0"
        Me.Pnl_AlarmA._LowHyst = "0"
        Me.Pnl_AlarmA._LowThr = "0"
        Me.Pnl_AlarmA._Parent = Nothing
        Me.Pnl_AlarmA._UnitOfMeasure = Nothing
        Me.Pnl_AlarmA.Location = New System.Drawing.Point(39, 20)
        Me.Pnl_AlarmA.Name = "Pnl_AlarmA"
        Me.Pnl_AlarmA.Size = New System.Drawing.Size(315, 410)
        Me.Pnl_AlarmA.TabIndex = 0
        '
        'Tab_Monitor
        '
        Me.Tab_Monitor.Controls.Add(Me.Pnl_Monitor)
        Me.Tab_Monitor.Controls.Add(Me.Pnl_Chart)
        Me.Tab_Monitor.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Monitor.Name = "Tab_Monitor"
        Me.Tab_Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Monitor.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Monitor.TabIndex = 1
        Me.Tab_Monitor.Text = "Monitor"
        Me.Tab_Monitor.UseVisualStyleBackColor = True
        '
        'Pnl_Monitor
        '
        Me.Pnl_Monitor._Alr_A_Status = D5254S_Rev4.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._Alr_B_Status = D5254S_Rev4.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._Flt_status = D5254S_Rev4.Pnl_Monitor.AlarmStatus.Inactive
        Me.Pnl_Monitor._MeasuredValue = "0"
        Me.Pnl_Monitor._Parent = Nothing
        Me.Pnl_Monitor._UnitOfMeasure = Nothing
        Me.Pnl_Monitor._VirtualOut = CType(0, Short)
        Me.Pnl_Monitor.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_Monitor.Location = New System.Drawing.Point(3, 3)
        Me.Pnl_Monitor.Name = "Pnl_Monitor"
        Me.Pnl_Monitor.Size = New System.Drawing.Size(771, 110)
        Me.Pnl_Monitor.TabIndex = 2
        '
        'Pnl_Chart
        '
        Me.Pnl_Chart._CustomSettings = False
        Me.Pnl_Chart._NSamples = CType(0, ULong)
        Me.Pnl_Chart._Parent = Nothing
        Me.Pnl_Chart._Serie_name = "Voltage "
        Me.Pnl_Chart._Title = "D5254S"
        Me.Pnl_Chart._X_Axis_Interval = 5.0R
        Me.Pnl_Chart._X_Axis_label = "X label"
        Me.Pnl_Chart._X_Axis_LowerLimit = 0.0R
        Me.Pnl_Chart._X_Axis_MajorGrid = 10.0R
        Me.Pnl_Chart._X_Axis_MinorGrid = 5.0R
        Me.Pnl_Chart._X_Axis_UpperLimit = 180.0R
        Me.Pnl_Chart._Y_Axis_Interval = 5.0R
        Me.Pnl_Chart._Y_Axis_label = "Y label "
        Me.Pnl_Chart._Y_Axis_LowerLimit = 0.0R
        Me.Pnl_Chart._Y_Axis_MajorGrid = 10.0R
        Me.Pnl_Chart._Y_Axis_MinorGrid = 5.0R
        Me.Pnl_Chart._Y_Axis_UpperLimit = 100.0R
        Me.Pnl_Chart.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pnl_Chart.Location = New System.Drawing.Point(3, 119)
        Me.Pnl_Chart.Name = "Pnl_Chart"
        Me.Pnl_Chart.Size = New System.Drawing.Size(771, 362)
        Me.Pnl_Chart.TabIndex = 1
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
        Me.Pnl_Logger.Location = New System.Drawing.Point(37, 12)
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
        Me.Pnl_Calibration._IN_I_Frc_High = CType(0, Long)
        Me.Pnl_Calibration._IN_I_Frc_Low = CType(0, Long)
        Me.Pnl_Calibration._IN_I_Meas_High = CType(0, Long)
        Me.Pnl_Calibration._IN_I_Meas_Low = CType(0, Long)
        Me.Pnl_Calibration._In_Value = CType(0, Integer)
        Me.Pnl_Calibration._IN_VH_Frc_High = CType(0, Long)
        Me.Pnl_Calibration._IN_VH_Frc_Low = CType(0, Long)
        Me.Pnl_Calibration._IN_VH_Meas_High = CType(0, Long)
        Me.Pnl_Calibration._IN_VH_Meas_Low = CType(0, Long)
        Me.Pnl_Calibration._OUT_Frc_High = CType(0, Long)
        Me.Pnl_Calibration._OUT_Frc_Low = CType(0, Long)
        Me.Pnl_Calibration._OUT_Meas_High = CType(0, Long)
        Me.Pnl_Calibration._OUT_Meas_Low = CType(0, Long)
        Me.Pnl_Calibration._Parent = Nothing
        Me.Pnl_Calibration.Location = New System.Drawing.Point(28, 67)
        Me.Pnl_Calibration.Name = "Pnl_Calibration"
        Me.Pnl_Calibration.Size = New System.Drawing.Size(720, 350)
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
        Me.Pnl_Debug._Alr_A_Contact = CType(0, Byte)
        Me.Pnl_Debug._Alr_A_FRC_Status = CType(0, Byte)
        Me.Pnl_Debug._Alr_A_Switch = CType(0, Byte)
        Me.Pnl_Debug._Alr_A_Virtual_Value = CType(0, Byte)
        Me.Pnl_Debug._Alr_B_Contact = CType(0, Byte)
        Me.Pnl_Debug._Alr_B_FRC_Status = CType(0, Byte)
        Me.Pnl_Debug._Alr_B_Switch = CType(0, Byte)
        Me.Pnl_Debug._Alr_B_Virtual_Value = CType(0, Byte)
        Me.Pnl_Debug._CommErrors = CType(0, Byte)
        Me.Pnl_Debug._Converted_In_Value = Nothing
        Me.Pnl_Debug._In_Frc_Value = "0"
        Me.Pnl_Debug._In_Switch = CType(0, Byte)
        Me.Pnl_Debug._In_Value = Nothing
        Me.Pnl_Debug._Led_Alr_A = CType(0, Byte)
        Me.Pnl_Debug._Led_Alr_B = CType(0, Byte)
        Me.Pnl_Debug._Led_FLT_BRN = CType(0, Byte)
        Me.Pnl_Debug._Led_Green = CType(0, Byte)
        Me.Pnl_Debug._Led_Switch = CType(0, Byte)
        Me.Pnl_Debug._ModBusErrors = CType(0, Byte)
        Me.Pnl_Debug._Out_Frc_Value = CType(0, Short)
        Me.Pnl_Debug._Out_Switch = CType(0, Byte)
        Me.Pnl_Debug._Out_Virtual_Value = CType(0, Short)
        Me.Pnl_Debug._Parent = Nothing
        Me.Pnl_Debug._UnitOfMeasurement = "---"
        Me.Pnl_Debug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Debug.Enabled = False
        Me.Pnl_Debug.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Debug.Name = "Pnl_Debug"
        Me.Pnl_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Pnl_Debug.TabIndex = 0
        '
        'D5254S_Timer
        '
        Me.D5254S_Timer.Interval = 500
        '
        'TM_LED
        '
        Me.TM_LED.Interval = 500
        '
        'Pnl_Maintenance
        '
        Me.Pnl_Maintenance._Parent = Nothing
        Me.Pnl_Maintenance.Location = New System.Drawing.Point(0, -25)
        Me.Pnl_Maintenance.MaximumSize = New System.Drawing.Size(785, 535)
        Me.Pnl_Maintenance.MinimumSize = New System.Drawing.Size(785, 535)
        Me.Pnl_Maintenance.Name = "Pnl_Maintenance"
        Me.Pnl_Maintenance.Size = New System.Drawing.Size(785, 535)
        Me.Pnl_Maintenance.TabIndex = 1
        Me.Pnl_Maintenance.Visible = False
        '
        'Pnl_D5254S_Rev4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Main_Tab)
        Me.Controls.Add(Me.Pnl_Maintenance)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_D5254S_Rev4"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.Main_Tab.ResumeLayout(False)
        Me.Tab_Configuration.ResumeLayout(False)
        Me.Secondary_Tab.ResumeLayout(False)
        Me.Tab_InOut.ResumeLayout(False)
        Me.Tab_Alarms.ResumeLayout(False)
        Me.Tab_Monitor.ResumeLayout(False)
        Me.Tab_Data_Logger.ResumeLayout(False)
        Me.Tab_Calibration.ResumeLayout(False)
        Me.Tab_Debug.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Monitor As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Data_Logger As System.Windows.Forms.TabPage
    Friend WithEvents Secondary_Tab As System.Windows.Forms.TabControl
    Friend WithEvents Tab_InOut As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Alarms As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_AlarmB As D5254S_Rev4.Pnl_Alarm
    Friend WithEvents Pnl_AlarmA As D5254S_Rev4.Pnl_Alarm
    Friend WithEvents Pnl_Output As D5254S_Rev4.Pnl_Output
    Friend WithEvents Tab_Calibration As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_Calibration As D5254S_Rev4.Pnl_Calibration
    Friend WithEvents Tab_Debug As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_Chart As D5254S_Rev4.Pnl_Chart
    Public WithEvents D5254S_Timer As System.Windows.Forms.Timer
    Friend WithEvents Pnl_Logger As D5254S_Rev4.Pnl_Logger
    Public WithEvents Pnl_Input As D5254S_Rev4.Pnl_Input
    Public WithEvents Pnl_Debug As D5254S_Rev4.Pnl_Debug
    Friend WithEvents TM_LED As System.Windows.Forms.Timer
    Public WithEvents Pnl_Maintenance As D5254S_Rev4.Pnl_Maintenance
    Public WithEvents Pnl_Monitor As D5254S_Rev4.Pnl_Monitor
    Public WithEvents Main_Tab As System.Windows.Forms.TabControl

End Class
