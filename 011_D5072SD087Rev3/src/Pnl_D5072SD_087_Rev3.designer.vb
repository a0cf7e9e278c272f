<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_D5072SD_087_Rev3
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Configuration = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.Tab_Inputs = New System.Windows.Forms.TabPage()
        Me.GB_Duplicator = New System.Windows.Forms.GroupBox()
        Me.CBox_OutDuplicator = New System.Windows.Forms.CheckBox()
        Me.GB_COMMON_PARAMETERS = New System.Windows.Forms.GroupBox()
        Me.Pnl_IntegrationSpeed1 = New D5072SD_087_Rev3.Pnl_IntegrationSpeed()
        Me.BTN_CUSTOM_SENSOR = New System.Windows.Forms.Button()
        Me.Pnl_Output2 = New D5072SD_087_Rev3.Pnl_Output()
        Me.Pnl_Output1 = New D5072SD_087_Rev3.Pnl_Output()
        Me.Pnl_Input2 = New D5072SD_087_Rev3.Pnl_Input()
        Me.Pnl_Input1 = New D5072SD_087_Rev3.Pnl_Input()
        Me.Pnl_Custom = New D5072SD_087_Rev3.Pnl_Custom()
        Me.Tab_Monitor = New System.Windows.Forms.TabPage()
        Me.BT_TimerStart_5072 = New System.Windows.Forms.Button()
        Me.Pnl_Monitor = New D5072SD_087_Rev3.Pnl_Monitor()
        Me.Tab_Data_Logger = New System.Windows.Forms.TabPage()
        Me.Pnl_Logger = New D5072SD_087_Rev3.Pnl_Logger()
        Me.Tab_Inputs_Debug = New System.Windows.Forms.TabPage()
        Me.Pnl_Input_Debug = New D5072SD_087_Rev3.Pnl_Input_Debug()
        Me.Tab_Monitor_Debug = New System.Windows.Forms.TabPage()
        Me.Pnl_Monitor_Debug = New D5072SD_087_Rev3.Pnl_Monitor_Debug()
        Me.Main_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.Tab_Configuration.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Tab_Inputs.SuspendLayout()
        Me.GB_Duplicator.SuspendLayout()
        Me.GB_COMMON_PARAMETERS.SuspendLayout()
        Me.Tab_Monitor.SuspendLayout()
        Me.Tab_Data_Logger.SuspendLayout()
        Me.Tab_Inputs_Debug.SuspendLayout()
        Me.Tab_Monitor_Debug.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Configuration)
        Me.TabControl1.Controls.Add(Me.Tab_Monitor)
        Me.TabControl1.Controls.Add(Me.Tab_Data_Logger)
        Me.TabControl1.Controls.Add(Me.Tab_Inputs_Debug)
        Me.TabControl1.Controls.Add(Me.Tab_Monitor_Debug)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.MaximumSize = New System.Drawing.Size(785, 510)
        Me.TabControl1.MinimumSize = New System.Drawing.Size(785, 510)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.TabIndex = 39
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
        Me.Tab_Inputs.Controls.Add(Me.GB_Duplicator)
        Me.Tab_Inputs.Controls.Add(Me.GB_COMMON_PARAMETERS)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Output2)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Output1)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input2)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Input1)
        Me.Tab_Inputs.Controls.Add(Me.Pnl_Custom)
        Me.Tab_Inputs.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Inputs.Name = "Tab_Inputs"
        Me.Tab_Inputs.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Inputs.Size = New System.Drawing.Size(752, 449)
        Me.Tab_Inputs.TabIndex = 0
        Me.Tab_Inputs.Text = "Input\Output"
        Me.Tab_Inputs.UseVisualStyleBackColor = True
        '
        'GB_Duplicator
        '
        Me.GB_Duplicator.Controls.Add(Me.CBox_OutDuplicator)
        Me.GB_Duplicator.Location = New System.Drawing.Point(382, 333)
        Me.GB_Duplicator.Name = "GB_Duplicator"
        Me.GB_Duplicator.Size = New System.Drawing.Size(325, 113)
        Me.GB_Duplicator.TabIndex = 27
        Me.GB_Duplicator.TabStop = False
        Me.GB_Duplicator.Text = "Output duplication"
        '
        'CBox_OutDuplicator
        '
        Me.CBox_OutDuplicator.AutoSize = True
        Me.CBox_OutDuplicator.Location = New System.Drawing.Point(41, 48)
        Me.CBox_OutDuplicator.Name = "CBox_OutDuplicator"
        Me.CBox_OutDuplicator.Size = New System.Drawing.Size(99, 17)
        Me.CBox_OutDuplicator.TabIndex = 0
        Me.CBox_OutDuplicator.Text = "Active/Inactive"
        Me.CBox_OutDuplicator.UseVisualStyleBackColor = True
        '
        'GB_COMMON_PARAMETERS
        '
        Me.GB_COMMON_PARAMETERS.Controls.Add(Me.Pnl_IntegrationSpeed1)
        Me.GB_COMMON_PARAMETERS.Controls.Add(Me.BTN_CUSTOM_SENSOR)
        Me.GB_COMMON_PARAMETERS.Location = New System.Drawing.Point(30, 333)
        Me.GB_COMMON_PARAMETERS.Name = "GB_COMMON_PARAMETERS"
        Me.GB_COMMON_PARAMETERS.Size = New System.Drawing.Size(325, 113)
        Me.GB_COMMON_PARAMETERS.TabIndex = 22
        Me.GB_COMMON_PARAMETERS.TabStop = False
        Me.GB_COMMON_PARAMETERS.Text = "Input common parameters"
        '
        'Pnl_IntegrationSpeed1
        '
        Me.Pnl_IntegrationSpeed1._IntegrationSpeed = 0
        Me.Pnl_IntegrationSpeed1.BackColor = System.Drawing.Color.Transparent
        Me.Pnl_IntegrationSpeed1.Location = New System.Drawing.Point(41, 47)
        Me.Pnl_IntegrationSpeed1.MaximumSize = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed1.MinimumSize = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed1.Name = "Pnl_IntegrationSpeed1"
        Me.Pnl_IntegrationSpeed1.Size = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed1.TabIndex = 12
        '
        'BTN_CUSTOM_SENSOR
        '
        Me.BTN_CUSTOM_SENSOR.Location = New System.Drawing.Point(41, 17)
        Me.BTN_CUSTOM_SENSOR.Name = "BTN_CUSTOM_SENSOR"
        Me.BTN_CUSTOM_SENSOR.Size = New System.Drawing.Size(186, 23)
        Me.BTN_CUSTOM_SENSOR.TabIndex = 11
        Me.BTN_CUSTOM_SENSOR.Text = "Open custom table"
        Me.BTN_CUSTOM_SENSOR.UseVisualStyleBackColor = True
        '
        'Pnl_Output2
        '
        Me.Pnl_Output2._OutputFaultValue = "0.0"
        Me.Pnl_Output2._OutputId = "Output 2"
        Me.Pnl_Output2._Parent = Nothing
        Me.Pnl_Output2.Location = New System.Drawing.Point(382, 168)
        Me.Pnl_Output2.MaximumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Output2.MinimumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Output2.Name = "Pnl_Output2"
        Me.Pnl_Output2.Size = New System.Drawing.Size(325, 160)
        Me.Pnl_Output2.TabIndex = 26
        '
        'Pnl_Output1
        '
        Me.Pnl_Output1._OutputFaultValue = "0.0"
        Me.Pnl_Output1._OutputId = "Output 1"
        Me.Pnl_Output1._Parent = Nothing
        Me.Pnl_Output1.Location = New System.Drawing.Point(30, 168)
        Me.Pnl_Output1.MaximumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Output1.MinimumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Output1.Name = "Pnl_Output1"
        Me.Pnl_Output1.Size = New System.Drawing.Size(325, 160)
        Me.Pnl_Output1.TabIndex = 25
        '
        'Pnl_Input2
        '
        Me.Pnl_Input2._BurnoutType = D5072SD_087_Rev3.Pnl_Input.BurnoutTypeEnum._ACTIVE
        Me.Pnl_Input2._ColdJunctionExternal = "0"
        Me.Pnl_Input2._ColdJunctionReference = "0"
        Me.Pnl_Input2._ColdJunctionSource = "0"
        Me.Pnl_Input2._InputId = "Input 2"
        Me.Pnl_Input2._Multiplier = 0!
        Me.Pnl_Input2._Offset = CType(0, UInteger)
        Me.Pnl_Input2._Parent = Nothing
        Me.Pnl_Input2._SensorConnection = 0
        Me.Pnl_Input2._SensorFamily = 3
        Me.Pnl_Input2._SensorType = 0
        Me.Pnl_Input2._Tag = "FENDALIO"
        Me.Pnl_Input2.Location = New System.Drawing.Point(382, 3)
        Me.Pnl_Input2.MaximumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Input2.MinimumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Input2.Name = "Pnl_Input2"
        Me.Pnl_Input2.Size = New System.Drawing.Size(325, 160)
        Me.Pnl_Input2.TabIndex = 24
        '
        'Pnl_Input1
        '
        Me.Pnl_Input1._BurnoutType = D5072SD_087_Rev3.Pnl_Input.BurnoutTypeEnum._ACTIVE
        Me.Pnl_Input1._ColdJunctionExternal = "0"
        Me.Pnl_Input1._ColdJunctionReference = "0"
        Me.Pnl_Input1._ColdJunctionSource = "0"
        Me.Pnl_Input1._InputId = "Input 1"
        Me.Pnl_Input1._Multiplier = 0!
        Me.Pnl_Input1._Offset = CType(0, UInteger)
        Me.Pnl_Input1._Parent = Nothing
        Me.Pnl_Input1._SensorConnection = 0
        Me.Pnl_Input1._SensorFamily = 3
        Me.Pnl_Input1._SensorType = 0
        Me.Pnl_Input1._Tag = "FENDALIO"
        Me.Pnl_Input1.Location = New System.Drawing.Point(30, 3)
        Me.Pnl_Input1.MaximumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Input1.MinimumSize = New System.Drawing.Size(325, 160)
        Me.Pnl_Input1.Name = "Pnl_Input1"
        Me.Pnl_Input1.Size = New System.Drawing.Size(325, 160)
        Me.Pnl_Input1.TabIndex = 23
        '
        'Pnl_Custom
        '
        Me.Pnl_Custom._Parent = Nothing
        Me.Pnl_Custom._SensorFamily = CType(3, UShort)
        Me.Pnl_Custom._Tbl_Values = New Integer(99) {}
        Me.Pnl_Custom._Tmax = 0
        Me.Pnl_Custom._Tmin = 0
        Me.Pnl_Custom._TStep = 0
        Me.Pnl_Custom.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Custom.MaximumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_Custom.MinimumSize = New System.Drawing.Size(752, 449)
        Me.Pnl_Custom.Name = "Pnl_Custom"
        Me.Pnl_Custom.Size = New System.Drawing.Size(752, 449)
        Me.Pnl_Custom.TabIndex = 21
        Me.Pnl_Custom.Visible = False
        '
        'Tab_Monitor
        '
        Me.Tab_Monitor.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Monitor.Controls.Add(Me.BT_TimerStart_5072)
        Me.Tab_Monitor.Controls.Add(Me.Pnl_Monitor)
        Me.Tab_Monitor.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Monitor.Name = "Tab_Monitor"
        Me.Tab_Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Monitor.Size = New System.Drawing.Size(192, 74)
        Me.Tab_Monitor.TabIndex = 0
        Me.Tab_Monitor.Text = "Monitor"
        Me.Tab_Monitor.UseVisualStyleBackColor = True
        '
        'BT_TimerStart_5072
        '
        Me.BT_TimerStart_5072.BackColor = System.Drawing.Color.Transparent
        Me.BT_TimerStart_5072.Location = New System.Drawing.Point(318, 231)
        Me.BT_TimerStart_5072.Name = "BT_TimerStart_5072"
        Me.BT_TimerStart_5072.Size = New System.Drawing.Size(141, 23)
        Me.BT_TimerStart_5072.TabIndex = 43
        Me.BT_TimerStart_5072.Text = "Start"
        Me.BT_TimerStart_5072.UseVisualStyleBackColor = False
        '
        'Pnl_Monitor
        '
        Me.Pnl_Monitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Monitor.Location = New System.Drawing.Point(3, 3)
        Me.Pnl_Monitor.MaximumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Monitor.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Pnl_Monitor.Name = "Pnl_Monitor"
        Me.Pnl_Monitor.Size = New System.Drawing.Size(777, 484)
        Me.Pnl_Monitor.TabIndex = 44
        '
        'Tab_Data_Logger
        '
        Me.Tab_Data_Logger.Controls.Add(Me.Pnl_Logger)
        Me.Tab_Data_Logger.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Data_Logger.Name = "Tab_Data_Logger"
        Me.Tab_Data_Logger.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Data_Logger.Size = New System.Drawing.Size(192, 74)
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
        'Tab_Inputs_Debug
        '
        Me.Tab_Inputs_Debug.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Inputs_Debug.Controls.Add(Me.Pnl_Input_Debug)
        Me.Tab_Inputs_Debug.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Inputs_Debug.Name = "Tab_Inputs_Debug"
        Me.Tab_Inputs_Debug.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Inputs_Debug.Size = New System.Drawing.Size(192, 74)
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
        Me.Pnl_Input_Debug._In1Forced_Value = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_EXP_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_EXP_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_MEAS_HIGH = CType(0, ULong)
        Me.Pnl_Input_Debug._IN2_RES_STD_MEAS_LOW = CType(0, ULong)
        Me.Pnl_Input_Debug._In2Forced_Value = CType(0, ULong)
        Me.Pnl_Input_Debug._Out1ExpHigh = CType(0, ULong)
        Me.Pnl_Input_Debug._Out1ExpLow = CType(0, ULong)
        Me.Pnl_Input_Debug._Out1Forced_Value = CType(0, ULong)
        Me.Pnl_Input_Debug._Out1MeasHigh = CType(0, ULong)
        Me.Pnl_Input_Debug._Out1MeasLow = CType(0, ULong)
        Me.Pnl_Input_Debug._Out1Virtual_Value = CType(0, ULong)
        Me.Pnl_Input_Debug._Out2ExpHigh = CType(0, ULong)
        Me.Pnl_Input_Debug._Out2ExpLow = CType(0, ULong)
        Me.Pnl_Input_Debug._Out2Forced_Value = CType(0, ULong)
        Me.Pnl_Input_Debug._Out2MeasHigh = CType(0, ULong)
        Me.Pnl_Input_Debug._Out2MeasLow = CType(0, ULong)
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
        Me.Tab_Monitor_Debug.Size = New System.Drawing.Size(192, 74)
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
        'Main_Timer
        '
        Me.Main_Timer.Interval = 500
        '
        'Pnl_D5072SD_087_Rev3
        '
        Me.Controls.Add(Me.TabControl1)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_D5072SD_087_Rev3"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Configuration.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Tab_Inputs.ResumeLayout(False)
        Me.GB_Duplicator.ResumeLayout(False)
        Me.GB_Duplicator.PerformLayout()
        Me.GB_COMMON_PARAMETERS.ResumeLayout(False)
        Me.Tab_Monitor.ResumeLayout(False)
        Me.Tab_Data_Logger.ResumeLayout(False)
        Me.Tab_Inputs_Debug.ResumeLayout(False)
        Me.Tab_Monitor_Debug.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents Tab_Configuration As System.Windows.Forms.TabPage
    Public WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Inputs As System.Windows.Forms.TabPage
    Public WithEvents GB_COMMON_PARAMETERS As System.Windows.Forms.GroupBox
    Public WithEvents BTN_CUSTOM_SENSOR As System.Windows.Forms.Button
    Friend WithEvents Pnl_Custom As Pnl_Custom
    Public WithEvents Tab_Monitor As System.Windows.Forms.TabPage
    Friend WithEvents BT_TimerStart_5072 As System.Windows.Forms.Button
    Friend WithEvents Pnl_Monitor As Pnl_Monitor
    Public WithEvents Tab_Data_Logger As System.Windows.Forms.TabPage
    Public WithEvents Pnl_Logger As Pnl_Logger
    Public WithEvents Tab_Inputs_Debug As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_Input_Debug As Pnl_Input_Debug
    Friend WithEvents Tab_Monitor_Debug As System.Windows.Forms.TabPage
    Friend WithEvents Pnl_Monitor_Debug As Pnl_Monitor_Debug
    Public WithEvents Pnl_Output2 As Pnl_Output
    Public WithEvents Pnl_Output1 As Pnl_Output
    Public WithEvents Pnl_Input2 As Pnl_Input
    Public WithEvents Pnl_Input1 As Pnl_Input
    Public WithEvents Pnl_IntegrationSpeed1 As Pnl_IntegrationSpeed
    Public WithEvents Main_Timer As System.Windows.Forms.Timer
    Public WithEvents GB_Duplicator As System.Windows.Forms.GroupBox
    Friend WithEvents CBox_OutDuplicator As System.Windows.Forms.CheckBox

End Class
