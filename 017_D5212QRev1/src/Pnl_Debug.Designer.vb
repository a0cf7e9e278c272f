<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Debug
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
    Friend WithEvents CBOX_LED_SWITCH As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CBOX_LED_SWITCH = New System.Windows.Forms.CheckBox()
        Me.CBOX_GREEN = New System.Windows.Forms.CheckBox()
        Me.CBOX_ALARM = New System.Windows.Forms.CheckBox()
        Me.CBOX_FAULT1 = New System.Windows.Forms.CheckBox()
        Me.CBOX_FAULT2 = New System.Windows.Forms.CheckBox()
        Me.TXT_MODBUS_ERRORS = New System.Windows.Forms.TextBox()
        Me.LB_MODBUS_ERRORS = New System.Windows.Forms.Label()
        Me.LB_COMMUNICATION_ERRORS = New System.Windows.Forms.Label()
        Me.TXT_COMMUNICATION_ERRORS = New System.Windows.Forms.TextBox()
        Me.CB_IN1_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.LB_IN1_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN1_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_FRC_ALARM_SWITCH = New System.Windows.Forms.CheckBox()
        Me.LB_ALR_STATUS = New System.Windows.Forms.Label()
        Me.TXT_ALR_VIRTUAL_STATUS = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.CB_ALR_ACTIVE = New System.Windows.Forms.CheckBox()
        Me.CB_ALR_INACTIVE = New System.Windows.Forms.CheckBox()
        Me.BT_IN1_FRC = New System.Windows.Forms.Button()
        Me.CBOX_FAULT4 = New System.Windows.Forms.CheckBox()
        Me.CBOX_FAULT3 = New System.Windows.Forms.CheckBox()
        Me.LB_IN1_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN1_VALUE = New System.Windows.Forms.TextBox()
        Me.BT_IN2_FRC = New System.Windows.Forms.Button()
        Me.LB_IN2_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN2_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_IN2_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.BT_IN3_FRC = New System.Windows.Forms.Button()
        Me.LB_IN3_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN3_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_IN3_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.BT_IN4_FRC = New System.Windows.Forms.Button()
        Me.LB_IN4_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN4_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_IN4_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.LB_OUT4_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_OUT4_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_OUT4_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.BT_OUT3_FRC = New System.Windows.Forms.Button()
        Me.LB_OUT3_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_OUT3_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_OUT3_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.BT_OUT2_FRC = New System.Windows.Forms.Button()
        Me.LB_OUT2_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_OUT2_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_OUT2_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.BT_OUT1_FRC = New System.Windows.Forms.Button()
        Me.LB_OUT1_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_OUT1_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_OUT1_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.BT_OUT4_FRC = New System.Windows.Forms.Button()
        Me.LB_IN2_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN2_VALUE = New System.Windows.Forms.TextBox()
        Me.LB_IN4_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN4_VALUE = New System.Windows.Forms.TextBox()
        Me.LB_IN3_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN3_VALUE = New System.Windows.Forms.TextBox()
        Me.CBOX_FAULT_BUS = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'CBOX_LED_SWITCH
        '
        Me.CBOX_LED_SWITCH.AutoSize = True
        Me.CBOX_LED_SWITCH.Location = New System.Drawing.Point(15, 10)
        Me.CBOX_LED_SWITCH.Name = "CBOX_LED_SWITCH"
        Me.CBOX_LED_SWITCH.Size = New System.Drawing.Size(93, 17)
        Me.CBOX_LED_SWITCH.TabIndex = 78
        Me.CBOX_LED_SWITCH.Text = "LED SWITCH"
        Me.CBOX_LED_SWITCH.UseVisualStyleBackColor = True
        '
        'CBOX_GREEN
        '
        Me.CBOX_GREEN.AutoSize = True
        Me.CBOX_GREEN.Enabled = False
        Me.CBOX_GREEN.Location = New System.Drawing.Point(110, 10)
        Me.CBOX_GREEN.Name = "CBOX_GREEN"
        Me.CBOX_GREEN.Size = New System.Drawing.Size(123, 17)
        Me.CBOX_GREEN.TabIndex = 79
        Me.CBOX_GREEN.Text = "GREEN LED (PWR)"
        Me.CBOX_GREEN.UseVisualStyleBackColor = True
        '
        'CBOX_ALARM
        '
        Me.CBOX_ALARM.AutoSize = True
        Me.CBOX_ALARM.Enabled = False
        Me.CBOX_ALARM.Location = New System.Drawing.Point(15, 30)
        Me.CBOX_ALARM.Name = "CBOX_ALARM"
        Me.CBOX_ALARM.Size = New System.Drawing.Size(119, 17)
        Me.CBOX_ALARM.TabIndex = 80
        Me.CBOX_ALARM.Text = "RED LED (ALARM)"
        Me.CBOX_ALARM.UseVisualStyleBackColor = True
        '
        'CBOX_FAULT1
        '
        Me.CBOX_FAULT1.AutoSize = True
        Me.CBOX_FAULT1.Enabled = False
        Me.CBOX_FAULT1.Location = New System.Drawing.Point(140, 30)
        Me.CBOX_FAULT1.Name = "CBOX_FAULT1"
        Me.CBOX_FAULT1.Size = New System.Drawing.Size(128, 17)
        Me.CBOX_FAULT1.TabIndex = 81
        Me.CBOX_FAULT1.Text = "RED LED ( FAULT 1)"
        Me.CBOX_FAULT1.UseVisualStyleBackColor = True
        '
        'CBOX_FAULT2
        '
        Me.CBOX_FAULT2.AutoSize = True
        Me.CBOX_FAULT2.Enabled = False
        Me.CBOX_FAULT2.Location = New System.Drawing.Point(265, 30)
        Me.CBOX_FAULT2.Name = "CBOX_FAULT2"
        Me.CBOX_FAULT2.Size = New System.Drawing.Size(128, 17)
        Me.CBOX_FAULT2.TabIndex = 82
        Me.CBOX_FAULT2.Text = "RED LED ( FAULT 2)"
        Me.CBOX_FAULT2.UseVisualStyleBackColor = True
        '
        'TXT_MODBUS_ERRORS
        '
        Me.TXT_MODBUS_ERRORS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_MODBUS_ERRORS.Location = New System.Drawing.Point(285, 181)
        Me.TXT_MODBUS_ERRORS.Name = "TXT_MODBUS_ERRORS"
        Me.TXT_MODBUS_ERRORS.ReadOnly = True
        Me.TXT_MODBUS_ERRORS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_MODBUS_ERRORS.TabIndex = 42
        Me.TXT_MODBUS_ERRORS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_MODBUS_ERRORS
        '
        Me.LB_MODBUS_ERRORS.Location = New System.Drawing.Point(158, 181)
        Me.LB_MODBUS_ERRORS.Name = "LB_MODBUS_ERRORS"
        Me.LB_MODBUS_ERRORS.Size = New System.Drawing.Size(90, 20)
        Me.LB_MODBUS_ERRORS.TabIndex = 42
        Me.LB_MODBUS_ERRORS.Text = "Modbus errors :"
        Me.LB_MODBUS_ERRORS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_COMMUNICATION_ERRORS
        '
        Me.LB_COMMUNICATION_ERRORS.Location = New System.Drawing.Point(158, 204)
        Me.LB_COMMUNICATION_ERRORS.Name = "LB_COMMUNICATION_ERRORS"
        Me.LB_COMMUNICATION_ERRORS.Size = New System.Drawing.Size(115, 20)
        Me.LB_COMMUNICATION_ERRORS.TabIndex = 84
        Me.LB_COMMUNICATION_ERRORS.Text = "Communication errors :"
        Me.LB_COMMUNICATION_ERRORS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_COMMUNICATION_ERRORS
        '
        Me.TXT_COMMUNICATION_ERRORS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COMMUNICATION_ERRORS.Location = New System.Drawing.Point(285, 207)
        Me.TXT_COMMUNICATION_ERRORS.Name = "TXT_COMMUNICATION_ERRORS"
        Me.TXT_COMMUNICATION_ERRORS.ReadOnly = True
        Me.TXT_COMMUNICATION_ERRORS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_COMMUNICATION_ERRORS.TabIndex = 83
        Me.TXT_COMMUNICATION_ERRORS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_IN1_FRC_SWITCH
        '
        Me.CB_IN1_FRC_SWITCH.AutoSize = True
        Me.CB_IN1_FRC_SWITCH.Location = New System.Drawing.Point(17, 70)
        Me.CB_IN1_FRC_SWITCH.Name = "CB_IN1_FRC_SWITCH"
        Me.CB_IN1_FRC_SWITCH.Size = New System.Drawing.Size(139, 17)
        Me.CB_IN1_FRC_SWITCH.TabIndex = 85
        Me.CB_IN1_FRC_SWITCH.Text = "IN 1 FORCED SWITCH"
        Me.CB_IN1_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'LB_IN1_FRC_VALUE
        '
        Me.LB_IN1_FRC_VALUE.Location = New System.Drawing.Point(158, 67)
        Me.LB_IN1_FRC_VALUE.Name = "LB_IN1_FRC_VALUE"
        Me.LB_IN1_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_IN1_FRC_VALUE.TabIndex = 87
        Me.LB_IN1_FRC_VALUE.Text = "Forced value :"
        Me.LB_IN1_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_FRC_VALUE
        '
        Me.TXT_IN1_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_FRC_VALUE.Enabled = False
        Me.TXT_IN1_FRC_VALUE.Location = New System.Drawing.Point(245, 68)
        Me.TXT_IN1_FRC_VALUE.MaxLength = 6
        Me.TXT_IN1_FRC_VALUE.Name = "TXT_IN1_FRC_VALUE"
        Me.TXT_IN1_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_FRC_VALUE.TabIndex = 86
        Me.TXT_IN1_FRC_VALUE.Text = "0"
        Me.TXT_IN1_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_FRC_ALARM_SWITCH
        '
        Me.CB_FRC_ALARM_SWITCH.AutoSize = True
        Me.CB_FRC_ALARM_SWITCH.Location = New System.Drawing.Point(400, 185)
        Me.CB_FRC_ALARM_SWITCH.Name = "CB_FRC_ALARM_SWITCH"
        Me.CB_FRC_ALARM_SWITCH.Size = New System.Drawing.Size(166, 17)
        Me.CB_FRC_ALARM_SWITCH.TabIndex = 93
        Me.CB_FRC_ALARM_SWITCH.Text = "ALARM A FORCED SWITCH"
        Me.CB_FRC_ALARM_SWITCH.UseVisualStyleBackColor = True
        '
        'LB_ALR_STATUS
        '
        Me.LB_ALR_STATUS.Location = New System.Drawing.Point(397, 242)
        Me.LB_ALR_STATUS.Name = "LB_ALR_STATUS"
        Me.LB_ALR_STATUS.Size = New System.Drawing.Size(78, 20)
        Me.LB_ALR_STATUS.TabIndex = 100
        Me.LB_ALR_STATUS.Text = "Virtual status :"
        Me.LB_ALR_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_ALR_VIRTUAL_STATUS
        '
        Me.TXT_ALR_VIRTUAL_STATUS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_ALR_VIRTUAL_STATUS.Enabled = False
        Me.TXT_ALR_VIRTUAL_STATUS.Location = New System.Drawing.Point(473, 242)
        Me.TXT_ALR_VIRTUAL_STATUS.Name = "TXT_ALR_VIRTUAL_STATUS"
        Me.TXT_ALR_VIRTUAL_STATUS.ReadOnly = True
        Me.TXT_ALR_VIRTUAL_STATUS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_ALR_VIRTUAL_STATUS.TabIndex = 99
        Me.TXT_ALR_VIRTUAL_STATUS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape4, Me.LineShape5, Me.LineShape7, Me.LineShape3, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(772, 350)
        Me.ShapeContainer1.TabIndex = 103
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 386
        Me.LineShape6.X2 = 386
        Me.LineShape6.Y1 = 168
        Me.LineShape6.Y2 = 280
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 150
        Me.LineShape4.X2 = 150
        Me.LineShape4.Y1 = 168
        Me.LineShape4.Y2 = 280
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 386
        Me.LineShape5.X2 = 386
        Me.LineShape5.Y1 = 55
        Me.LineShape5.Y2 = 167
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = -5
        Me.LineShape7.X2 = 768
        Me.LineShape7.Y1 = 280
        Me.LineShape7.Y2 = 280
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 0
        Me.LineShape3.X2 = 772
        Me.LineShape3.Y1 = 168
        Me.LineShape3.Y2 = 168
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 772
        Me.LineShape1.Y1 = 55
        Me.LineShape1.Y2 = 55
        '
        'CB_ALR_ACTIVE
        '
        Me.CB_ALR_ACTIVE.AutoSize = True
        Me.CB_ALR_ACTIVE.Enabled = False
        Me.CB_ALR_ACTIVE.Location = New System.Drawing.Point(400, 225)
        Me.CB_ALR_ACTIVE.Name = "CB_ALR_ACTIVE"
        Me.CB_ALR_ACTIVE.Size = New System.Drawing.Size(64, 17)
        Me.CB_ALR_ACTIVE.TabIndex = 104
        Me.CB_ALR_ACTIVE.Text = "ACTIVE"
        Me.CB_ALR_ACTIVE.UseVisualStyleBackColor = True
        '
        'CB_ALR_INACTIVE
        '
        Me.CB_ALR_INACTIVE.AutoSize = True
        Me.CB_ALR_INACTIVE.Checked = True
        Me.CB_ALR_INACTIVE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_ALR_INACTIVE.Enabled = False
        Me.CB_ALR_INACTIVE.Location = New System.Drawing.Point(400, 205)
        Me.CB_ALR_INACTIVE.Name = "CB_ALR_INACTIVE"
        Me.CB_ALR_INACTIVE.Size = New System.Drawing.Size(75, 17)
        Me.CB_ALR_INACTIVE.TabIndex = 105
        Me.CB_ALR_INACTIVE.Text = "INACTIVE"
        Me.CB_ALR_INACTIVE.UseVisualStyleBackColor = True
        '
        'BT_IN1_FRC
        '
        Me.BT_IN1_FRC.Location = New System.Drawing.Point(306, 66)
        Me.BT_IN1_FRC.Name = "BT_IN1_FRC"
        Me.BT_IN1_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_IN1_FRC.TabIndex = 109
        Me.BT_IN1_FRC.Text = "Force"
        Me.BT_IN1_FRC.UseVisualStyleBackColor = True
        '
        'CBOX_FAULT4
        '
        Me.CBOX_FAULT4.AutoSize = True
        Me.CBOX_FAULT4.Enabled = False
        Me.CBOX_FAULT4.Location = New System.Drawing.Point(515, 30)
        Me.CBOX_FAULT4.Name = "CBOX_FAULT4"
        Me.CBOX_FAULT4.Size = New System.Drawing.Size(128, 17)
        Me.CBOX_FAULT4.TabIndex = 112
        Me.CBOX_FAULT4.Text = "RED LED ( FAULT 4)"
        Me.CBOX_FAULT4.UseVisualStyleBackColor = True
        '
        'CBOX_FAULT3
        '
        Me.CBOX_FAULT3.AutoSize = True
        Me.CBOX_FAULT3.Enabled = False
        Me.CBOX_FAULT3.Location = New System.Drawing.Point(390, 30)
        Me.CBOX_FAULT3.Name = "CBOX_FAULT3"
        Me.CBOX_FAULT3.Size = New System.Drawing.Size(128, 17)
        Me.CBOX_FAULT3.TabIndex = 111
        Me.CBOX_FAULT3.Text = "RED LED ( FAULT 3)"
        Me.CBOX_FAULT3.UseVisualStyleBackColor = True
        '
        'LB_IN1_VALUE
        '
        Me.LB_IN1_VALUE.Location = New System.Drawing.Point(12, 181)
        Me.LB_IN1_VALUE.Name = "LB_IN1_VALUE"
        Me.LB_IN1_VALUE.Size = New System.Drawing.Size(58, 20)
        Me.LB_IN1_VALUE.TabIndex = 114
        Me.LB_IN1_VALUE.Text = "IN1 [µA] :"
        Me.LB_IN1_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VALUE
        '
        Me.TXT_IN1_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_VALUE.Location = New System.Drawing.Point(76, 182)
        Me.TXT_IN1_VALUE.MaxLength = 6
        Me.TXT_IN1_VALUE.Name = "TXT_IN1_VALUE"
        Me.TXT_IN1_VALUE.ReadOnly = True
        Me.TXT_IN1_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VALUE.TabIndex = 113
        Me.TXT_IN1_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT_IN2_FRC
        '
        Me.BT_IN2_FRC.Location = New System.Drawing.Point(306, 89)
        Me.BT_IN2_FRC.Name = "BT_IN2_FRC"
        Me.BT_IN2_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_IN2_FRC.TabIndex = 122
        Me.BT_IN2_FRC.Text = "Force"
        Me.BT_IN2_FRC.UseVisualStyleBackColor = True
        '
        'LB_IN2_FRC_VALUE
        '
        Me.LB_IN2_FRC_VALUE.Location = New System.Drawing.Point(158, 90)
        Me.LB_IN2_FRC_VALUE.Name = "LB_IN2_FRC_VALUE"
        Me.LB_IN2_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_IN2_FRC_VALUE.TabIndex = 121
        Me.LB_IN2_FRC_VALUE.Text = "Forced value :"
        Me.LB_IN2_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_FRC_VALUE
        '
        Me.TXT_IN2_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_FRC_VALUE.Enabled = False
        Me.TXT_IN2_FRC_VALUE.Location = New System.Drawing.Point(245, 91)
        Me.TXT_IN2_FRC_VALUE.MaxLength = 6
        Me.TXT_IN2_FRC_VALUE.Name = "TXT_IN2_FRC_VALUE"
        Me.TXT_IN2_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_FRC_VALUE.TabIndex = 120
        Me.TXT_IN2_FRC_VALUE.Text = "0"
        Me.TXT_IN2_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_IN2_FRC_SWITCH
        '
        Me.CB_IN2_FRC_SWITCH.AutoSize = True
        Me.CB_IN2_FRC_SWITCH.Location = New System.Drawing.Point(17, 93)
        Me.CB_IN2_FRC_SWITCH.Name = "CB_IN2_FRC_SWITCH"
        Me.CB_IN2_FRC_SWITCH.Size = New System.Drawing.Size(139, 17)
        Me.CB_IN2_FRC_SWITCH.TabIndex = 119
        Me.CB_IN2_FRC_SWITCH.Text = "IN 2 FORCED SWITCH"
        Me.CB_IN2_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'BT_IN3_FRC
        '
        Me.BT_IN3_FRC.Location = New System.Drawing.Point(306, 112)
        Me.BT_IN3_FRC.Name = "BT_IN3_FRC"
        Me.BT_IN3_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_IN3_FRC.TabIndex = 126
        Me.BT_IN3_FRC.Text = "Force"
        Me.BT_IN3_FRC.UseVisualStyleBackColor = True
        '
        'LB_IN3_FRC_VALUE
        '
        Me.LB_IN3_FRC_VALUE.Location = New System.Drawing.Point(158, 113)
        Me.LB_IN3_FRC_VALUE.Name = "LB_IN3_FRC_VALUE"
        Me.LB_IN3_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_IN3_FRC_VALUE.TabIndex = 125
        Me.LB_IN3_FRC_VALUE.Text = "Forced value :"
        Me.LB_IN3_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN3_FRC_VALUE
        '
        Me.TXT_IN3_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN3_FRC_VALUE.Enabled = False
        Me.TXT_IN3_FRC_VALUE.Location = New System.Drawing.Point(245, 114)
        Me.TXT_IN3_FRC_VALUE.MaxLength = 6
        Me.TXT_IN3_FRC_VALUE.Name = "TXT_IN3_FRC_VALUE"
        Me.TXT_IN3_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN3_FRC_VALUE.TabIndex = 124
        Me.TXT_IN3_FRC_VALUE.Text = "0"
        Me.TXT_IN3_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_IN3_FRC_SWITCH
        '
        Me.CB_IN3_FRC_SWITCH.AutoSize = True
        Me.CB_IN3_FRC_SWITCH.Location = New System.Drawing.Point(17, 116)
        Me.CB_IN3_FRC_SWITCH.Name = "CB_IN3_FRC_SWITCH"
        Me.CB_IN3_FRC_SWITCH.Size = New System.Drawing.Size(139, 17)
        Me.CB_IN3_FRC_SWITCH.TabIndex = 123
        Me.CB_IN3_FRC_SWITCH.Text = "IN 3 FORCED SWITCH"
        Me.CB_IN3_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'BT_IN4_FRC
        '
        Me.BT_IN4_FRC.Location = New System.Drawing.Point(306, 135)
        Me.BT_IN4_FRC.Name = "BT_IN4_FRC"
        Me.BT_IN4_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_IN4_FRC.TabIndex = 130
        Me.BT_IN4_FRC.Text = "Force"
        Me.BT_IN4_FRC.UseVisualStyleBackColor = True
        '
        'LB_IN4_FRC_VALUE
        '
        Me.LB_IN4_FRC_VALUE.Location = New System.Drawing.Point(158, 136)
        Me.LB_IN4_FRC_VALUE.Name = "LB_IN4_FRC_VALUE"
        Me.LB_IN4_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_IN4_FRC_VALUE.TabIndex = 129
        Me.LB_IN4_FRC_VALUE.Text = "Forced value :"
        Me.LB_IN4_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN4_FRC_VALUE
        '
        Me.TXT_IN4_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN4_FRC_VALUE.Enabled = False
        Me.TXT_IN4_FRC_VALUE.Location = New System.Drawing.Point(245, 137)
        Me.TXT_IN4_FRC_VALUE.MaxLength = 6
        Me.TXT_IN4_FRC_VALUE.Name = "TXT_IN4_FRC_VALUE"
        Me.TXT_IN4_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN4_FRC_VALUE.TabIndex = 128
        Me.TXT_IN4_FRC_VALUE.Text = "0"
        Me.TXT_IN4_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_IN4_FRC_SWITCH
        '
        Me.CB_IN4_FRC_SWITCH.AutoSize = True
        Me.CB_IN4_FRC_SWITCH.Location = New System.Drawing.Point(17, 139)
        Me.CB_IN4_FRC_SWITCH.Name = "CB_IN4_FRC_SWITCH"
        Me.CB_IN4_FRC_SWITCH.Size = New System.Drawing.Size(139, 17)
        Me.CB_IN4_FRC_SWITCH.TabIndex = 127
        Me.CB_IN4_FRC_SWITCH.Text = "IN 4 FORCED SWITCH"
        Me.CB_IN4_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'LB_OUT4_FRC_VALUE
        '
        Me.LB_OUT4_FRC_VALUE.Location = New System.Drawing.Point(555, 136)
        Me.LB_OUT4_FRC_VALUE.Name = "LB_OUT4_FRC_VALUE"
        Me.LB_OUT4_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_OUT4_FRC_VALUE.TabIndex = 145
        Me.LB_OUT4_FRC_VALUE.Text = "Forced value :"
        Me.LB_OUT4_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT4_FRC_VALUE
        '
        Me.TXT_OUT4_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT4_FRC_VALUE.Enabled = False
        Me.TXT_OUT4_FRC_VALUE.Location = New System.Drawing.Point(642, 137)
        Me.TXT_OUT4_FRC_VALUE.MaxLength = 6
        Me.TXT_OUT4_FRC_VALUE.Name = "TXT_OUT4_FRC_VALUE"
        Me.TXT_OUT4_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT4_FRC_VALUE.TabIndex = 144
        Me.TXT_OUT4_FRC_VALUE.Text = "0"
        Me.TXT_OUT4_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_OUT4_FRC_SWITCH
        '
        Me.CB_OUT4_FRC_SWITCH.AutoSize = True
        Me.CB_OUT4_FRC_SWITCH.Location = New System.Drawing.Point(400, 139)
        Me.CB_OUT4_FRC_SWITCH.Name = "CB_OUT4_FRC_SWITCH"
        Me.CB_OUT4_FRC_SWITCH.Size = New System.Drawing.Size(151, 17)
        Me.CB_OUT4_FRC_SWITCH.TabIndex = 143
        Me.CB_OUT4_FRC_SWITCH.Text = "OUT 4 FORCED SWITCH"
        Me.CB_OUT4_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'BT_OUT3_FRC
        '
        Me.BT_OUT3_FRC.Location = New System.Drawing.Point(703, 112)
        Me.BT_OUT3_FRC.Name = "BT_OUT3_FRC"
        Me.BT_OUT3_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_OUT3_FRC.TabIndex = 142
        Me.BT_OUT3_FRC.Text = "Force"
        Me.BT_OUT3_FRC.UseVisualStyleBackColor = True
        '
        'LB_OUT3_FRC_VALUE
        '
        Me.LB_OUT3_FRC_VALUE.Location = New System.Drawing.Point(555, 113)
        Me.LB_OUT3_FRC_VALUE.Name = "LB_OUT3_FRC_VALUE"
        Me.LB_OUT3_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_OUT3_FRC_VALUE.TabIndex = 141
        Me.LB_OUT3_FRC_VALUE.Text = "Forced value :"
        Me.LB_OUT3_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT3_FRC_VALUE
        '
        Me.TXT_OUT3_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT3_FRC_VALUE.Enabled = False
        Me.TXT_OUT3_FRC_VALUE.Location = New System.Drawing.Point(642, 114)
        Me.TXT_OUT3_FRC_VALUE.MaxLength = 6
        Me.TXT_OUT3_FRC_VALUE.Name = "TXT_OUT3_FRC_VALUE"
        Me.TXT_OUT3_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT3_FRC_VALUE.TabIndex = 140
        Me.TXT_OUT3_FRC_VALUE.Text = "0"
        Me.TXT_OUT3_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_OUT3_FRC_SWITCH
        '
        Me.CB_OUT3_FRC_SWITCH.AutoSize = True
        Me.CB_OUT3_FRC_SWITCH.Location = New System.Drawing.Point(400, 116)
        Me.CB_OUT3_FRC_SWITCH.Name = "CB_OUT3_FRC_SWITCH"
        Me.CB_OUT3_FRC_SWITCH.Size = New System.Drawing.Size(151, 17)
        Me.CB_OUT3_FRC_SWITCH.TabIndex = 139
        Me.CB_OUT3_FRC_SWITCH.Text = "OUT 3 FORCED SWITCH"
        Me.CB_OUT3_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'BT_OUT2_FRC
        '
        Me.BT_OUT2_FRC.Location = New System.Drawing.Point(703, 89)
        Me.BT_OUT2_FRC.Name = "BT_OUT2_FRC"
        Me.BT_OUT2_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_OUT2_FRC.TabIndex = 138
        Me.BT_OUT2_FRC.Text = "Force"
        Me.BT_OUT2_FRC.UseVisualStyleBackColor = True
        '
        'LB_OUT2_FRC_VALUE
        '
        Me.LB_OUT2_FRC_VALUE.Location = New System.Drawing.Point(555, 90)
        Me.LB_OUT2_FRC_VALUE.Name = "LB_OUT2_FRC_VALUE"
        Me.LB_OUT2_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_OUT2_FRC_VALUE.TabIndex = 137
        Me.LB_OUT2_FRC_VALUE.Text = "Forced value :"
        Me.LB_OUT2_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT2_FRC_VALUE
        '
        Me.TXT_OUT2_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT2_FRC_VALUE.Enabled = False
        Me.TXT_OUT2_FRC_VALUE.Location = New System.Drawing.Point(642, 91)
        Me.TXT_OUT2_FRC_VALUE.MaxLength = 6
        Me.TXT_OUT2_FRC_VALUE.Name = "TXT_OUT2_FRC_VALUE"
        Me.TXT_OUT2_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT2_FRC_VALUE.TabIndex = 136
        Me.TXT_OUT2_FRC_VALUE.Text = "0"
        Me.TXT_OUT2_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_OUT2_FRC_SWITCH
        '
        Me.CB_OUT2_FRC_SWITCH.AutoSize = True
        Me.CB_OUT2_FRC_SWITCH.Location = New System.Drawing.Point(400, 93)
        Me.CB_OUT2_FRC_SWITCH.Name = "CB_OUT2_FRC_SWITCH"
        Me.CB_OUT2_FRC_SWITCH.Size = New System.Drawing.Size(151, 17)
        Me.CB_OUT2_FRC_SWITCH.TabIndex = 135
        Me.CB_OUT2_FRC_SWITCH.Text = "OUT 2 FORCED SWITCH"
        Me.CB_OUT2_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'BT_OUT1_FRC
        '
        Me.BT_OUT1_FRC.Location = New System.Drawing.Point(703, 66)
        Me.BT_OUT1_FRC.Name = "BT_OUT1_FRC"
        Me.BT_OUT1_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_OUT1_FRC.TabIndex = 134
        Me.BT_OUT1_FRC.Text = "Force"
        Me.BT_OUT1_FRC.UseVisualStyleBackColor = True
        '
        'LB_OUT1_FRC_VALUE
        '
        Me.LB_OUT1_FRC_VALUE.Location = New System.Drawing.Point(555, 67)
        Me.LB_OUT1_FRC_VALUE.Name = "LB_OUT1_FRC_VALUE"
        Me.LB_OUT1_FRC_VALUE.Size = New System.Drawing.Size(82, 20)
        Me.LB_OUT1_FRC_VALUE.TabIndex = 133
        Me.LB_OUT1_FRC_VALUE.Text = "Forced value :"
        Me.LB_OUT1_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT1_FRC_VALUE
        '
        Me.TXT_OUT1_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT1_FRC_VALUE.Enabled = False
        Me.TXT_OUT1_FRC_VALUE.Location = New System.Drawing.Point(642, 68)
        Me.TXT_OUT1_FRC_VALUE.MaxLength = 6
        Me.TXT_OUT1_FRC_VALUE.Name = "TXT_OUT1_FRC_VALUE"
        Me.TXT_OUT1_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT1_FRC_VALUE.TabIndex = 132
        Me.TXT_OUT1_FRC_VALUE.Text = "0"
        Me.TXT_OUT1_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_OUT1_FRC_SWITCH
        '
        Me.CB_OUT1_FRC_SWITCH.AutoSize = True
        Me.CB_OUT1_FRC_SWITCH.Location = New System.Drawing.Point(400, 70)
        Me.CB_OUT1_FRC_SWITCH.Name = "CB_OUT1_FRC_SWITCH"
        Me.CB_OUT1_FRC_SWITCH.Size = New System.Drawing.Size(151, 17)
        Me.CB_OUT1_FRC_SWITCH.TabIndex = 131
        Me.CB_OUT1_FRC_SWITCH.Text = "OUT 1 FORCED SWITCH"
        Me.CB_OUT1_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'BT_OUT4_FRC
        '
        Me.BT_OUT4_FRC.Location = New System.Drawing.Point(703, 135)
        Me.BT_OUT4_FRC.Name = "BT_OUT4_FRC"
        Me.BT_OUT4_FRC.Size = New System.Drawing.Size(55, 23)
        Me.BT_OUT4_FRC.TabIndex = 146
        Me.BT_OUT4_FRC.Text = "Force"
        Me.BT_OUT4_FRC.UseVisualStyleBackColor = True
        '
        'LB_IN2_VALUE
        '
        Me.LB_IN2_VALUE.Location = New System.Drawing.Point(12, 201)
        Me.LB_IN2_VALUE.Name = "LB_IN2_VALUE"
        Me.LB_IN2_VALUE.Size = New System.Drawing.Size(58, 20)
        Me.LB_IN2_VALUE.TabIndex = 148
        Me.LB_IN2_VALUE.Text = "IN2 [µA] :"
        Me.LB_IN2_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VALUE
        '
        Me.TXT_IN2_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_VALUE.Location = New System.Drawing.Point(76, 202)
        Me.TXT_IN2_VALUE.MaxLength = 6
        Me.TXT_IN2_VALUE.Name = "TXT_IN2_VALUE"
        Me.TXT_IN2_VALUE.ReadOnly = True
        Me.TXT_IN2_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VALUE.TabIndex = 147
        Me.TXT_IN2_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN4_VALUE
        '
        Me.LB_IN4_VALUE.Location = New System.Drawing.Point(12, 241)
        Me.LB_IN4_VALUE.Name = "LB_IN4_VALUE"
        Me.LB_IN4_VALUE.Size = New System.Drawing.Size(58, 20)
        Me.LB_IN4_VALUE.TabIndex = 152
        Me.LB_IN4_VALUE.Text = "IN4 [µA] :"
        Me.LB_IN4_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN4_VALUE
        '
        Me.TXT_IN4_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN4_VALUE.Location = New System.Drawing.Point(76, 242)
        Me.TXT_IN4_VALUE.MaxLength = 6
        Me.TXT_IN4_VALUE.Name = "TXT_IN4_VALUE"
        Me.TXT_IN4_VALUE.ReadOnly = True
        Me.TXT_IN4_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN4_VALUE.TabIndex = 151
        Me.TXT_IN4_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN3_VALUE
        '
        Me.LB_IN3_VALUE.Location = New System.Drawing.Point(12, 221)
        Me.LB_IN3_VALUE.Name = "LB_IN3_VALUE"
        Me.LB_IN3_VALUE.Size = New System.Drawing.Size(58, 20)
        Me.LB_IN3_VALUE.TabIndex = 150
        Me.LB_IN3_VALUE.Text = "IN3 [µA] :"
        Me.LB_IN3_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN3_VALUE
        '
        Me.TXT_IN3_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN3_VALUE.Location = New System.Drawing.Point(76, 222)
        Me.TXT_IN3_VALUE.MaxLength = 6
        Me.TXT_IN3_VALUE.Name = "TXT_IN3_VALUE"
        Me.TXT_IN3_VALUE.ReadOnly = True
        Me.TXT_IN3_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN3_VALUE.TabIndex = 149
        Me.TXT_IN3_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBOX_FAULT_BUS
        '
        Me.CBOX_FAULT_BUS.AutoSize = True
        Me.CBOX_FAULT_BUS.Enabled = False
        Me.CBOX_FAULT_BUS.Location = New System.Drawing.Point(641, 30)
        Me.CBOX_FAULT_BUS.Name = "CBOX_FAULT_BUS"
        Me.CBOX_FAULT_BUS.Size = New System.Drawing.Size(104, 17)
        Me.CBOX_FAULT_BUS.TabIndex = 153
        Me.CBOX_FAULT_BUS.Text = "FAULT ON BUS"
        Me.CBOX_FAULT_BUS.UseVisualStyleBackColor = True
        '
        'Pnl_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CBOX_FAULT_BUS)
        Me.Controls.Add(Me.LB_IN4_VALUE)
        Me.Controls.Add(Me.TXT_IN4_VALUE)
        Me.Controls.Add(Me.LB_IN3_VALUE)
        Me.Controls.Add(Me.TXT_IN3_VALUE)
        Me.Controls.Add(Me.LB_IN2_VALUE)
        Me.Controls.Add(Me.TXT_IN2_VALUE)
        Me.Controls.Add(Me.BT_OUT4_FRC)
        Me.Controls.Add(Me.LB_OUT4_FRC_VALUE)
        Me.Controls.Add(Me.TXT_OUT4_FRC_VALUE)
        Me.Controls.Add(Me.CB_OUT4_FRC_SWITCH)
        Me.Controls.Add(Me.BT_OUT3_FRC)
        Me.Controls.Add(Me.LB_OUT3_FRC_VALUE)
        Me.Controls.Add(Me.TXT_OUT3_FRC_VALUE)
        Me.Controls.Add(Me.CB_OUT3_FRC_SWITCH)
        Me.Controls.Add(Me.BT_OUT2_FRC)
        Me.Controls.Add(Me.LB_OUT2_FRC_VALUE)
        Me.Controls.Add(Me.TXT_OUT2_FRC_VALUE)
        Me.Controls.Add(Me.CB_OUT2_FRC_SWITCH)
        Me.Controls.Add(Me.BT_OUT1_FRC)
        Me.Controls.Add(Me.LB_OUT1_FRC_VALUE)
        Me.Controls.Add(Me.TXT_OUT1_FRC_VALUE)
        Me.Controls.Add(Me.CB_OUT1_FRC_SWITCH)
        Me.Controls.Add(Me.BT_IN4_FRC)
        Me.Controls.Add(Me.LB_IN4_FRC_VALUE)
        Me.Controls.Add(Me.TXT_IN4_FRC_VALUE)
        Me.Controls.Add(Me.CB_IN4_FRC_SWITCH)
        Me.Controls.Add(Me.BT_IN3_FRC)
        Me.Controls.Add(Me.LB_IN3_FRC_VALUE)
        Me.Controls.Add(Me.TXT_IN3_FRC_VALUE)
        Me.Controls.Add(Me.CB_IN3_FRC_SWITCH)
        Me.Controls.Add(Me.BT_IN2_FRC)
        Me.Controls.Add(Me.LB_IN2_FRC_VALUE)
        Me.Controls.Add(Me.TXT_IN2_FRC_VALUE)
        Me.Controls.Add(Me.CB_IN2_FRC_SWITCH)
        Me.Controls.Add(Me.LB_IN1_VALUE)
        Me.Controls.Add(Me.TXT_IN1_VALUE)
        Me.Controls.Add(Me.CBOX_FAULT4)
        Me.Controls.Add(Me.CBOX_FAULT3)
        Me.Controls.Add(Me.BT_IN1_FRC)
        Me.Controls.Add(Me.CB_ALR_INACTIVE)
        Me.Controls.Add(Me.CB_ALR_ACTIVE)
        Me.Controls.Add(Me.LB_ALR_STATUS)
        Me.Controls.Add(Me.TXT_ALR_VIRTUAL_STATUS)
        Me.Controls.Add(Me.CB_FRC_ALARM_SWITCH)
        Me.Controls.Add(Me.LB_IN1_FRC_VALUE)
        Me.Controls.Add(Me.TXT_IN1_FRC_VALUE)
        Me.Controls.Add(Me.CB_IN1_FRC_SWITCH)
        Me.Controls.Add(Me.LB_COMMUNICATION_ERRORS)
        Me.Controls.Add(Me.TXT_COMMUNICATION_ERRORS)
        Me.Controls.Add(Me.LB_MODBUS_ERRORS)
        Me.Controls.Add(Me.TXT_MODBUS_ERRORS)
        Me.Controls.Add(Me.CBOX_FAULT2)
        Me.Controls.Add(Me.CBOX_FAULT1)
        Me.Controls.Add(Me.CBOX_ALARM)
        Me.Controls.Add(Me.CBOX_GREEN)
        Me.Controls.Add(Me.CBOX_LED_SWITCH)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Enabled = False
        Me.Name = "Pnl_Debug"
        Me.Size = New System.Drawing.Size(772, 350)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBOX_GREEN As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_ALARM As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_FAULT1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_FAULT2 As System.Windows.Forms.CheckBox
    Public WithEvents TXT_MODBUS_ERRORS As System.Windows.Forms.TextBox
    Friend WithEvents LB_MODBUS_ERRORS As System.Windows.Forms.Label
    Friend WithEvents LB_COMMUNICATION_ERRORS As System.Windows.Forms.Label
    Public WithEvents TXT_COMMUNICATION_ERRORS As System.Windows.Forms.TextBox
    Friend WithEvents CB_IN1_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents LB_IN1_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_FRC_ALARM_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents LB_ALR_STATUS As System.Windows.Forms.Label
    Public WithEvents TXT_ALR_VIRTUAL_STATUS As System.Windows.Forms.TextBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents CB_ALR_ACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents CB_ALR_INACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents BT_IN1_FRC As System.Windows.Forms.Button
    Friend WithEvents CBOX_FAULT4 As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_FAULT3 As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LB_IN1_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents BT_IN2_FRC As System.Windows.Forms.Button
    Friend WithEvents LB_IN2_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_IN2_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents BT_IN3_FRC As System.Windows.Forms.Button
    Friend WithEvents LB_IN3_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN3_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_IN3_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents BT_IN4_FRC As System.Windows.Forms.Button
    Friend WithEvents LB_IN4_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN4_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_IN4_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LB_OUT4_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_OUT4_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_OUT4_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents BT_OUT3_FRC As System.Windows.Forms.Button
    Friend WithEvents LB_OUT3_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_OUT3_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_OUT3_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents BT_OUT2_FRC As System.Windows.Forms.Button
    Friend WithEvents LB_OUT2_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_OUT2_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_OUT2_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents BT_OUT1_FRC As System.Windows.Forms.Button
    Friend WithEvents LB_OUT1_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_OUT1_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_OUT1_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents BT_OUT4_FRC As System.Windows.Forms.Button
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LB_IN2_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN4_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN4_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN3_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN3_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents CBOX_FAULT_BUS As System.Windows.Forms.CheckBox

End Class
