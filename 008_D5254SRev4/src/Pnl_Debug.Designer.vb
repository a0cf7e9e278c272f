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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CBOX_LED_SWITCH = New System.Windows.Forms.CheckBox()
        Me.CBOX_GREEN = New System.Windows.Forms.CheckBox()
        Me.CBOX_ALARM_A = New System.Windows.Forms.CheckBox()
        Me.CBOX_ALARM_B = New System.Windows.Forms.CheckBox()
        Me.CBOX_FLT_BRN = New System.Windows.Forms.CheckBox()
        Me.TXT_MODBUS_ERRORS = New System.Windows.Forms.TextBox()
        Me.LB_MODBUS_ERRORS = New System.Windows.Forms.Label()
        Me.LB_COMMUNICATION_ERRORS = New System.Windows.Forms.Label()
        Me.TXT_COMMUNICATION_ERRORS = New System.Windows.Forms.TextBox()
        Me.CB_IN_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.LB_IN_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_IN_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.LB_OUT_FRC_VALUE = New System.Windows.Forms.Label()
        Me.TXT_OUT_FRC_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_OUT_FRC_SWITCH = New System.Windows.Forms.CheckBox()
        Me.LB_OUT_VIRTUAL_VALUE = New System.Windows.Forms.Label()
        Me.TXT_OUT_VIRTUAL_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_FRC_ALARM_A_SWITCH = New System.Windows.Forms.CheckBox()
        Me.CB_FRC_ALARM_B_SWITCH = New System.Windows.Forms.CheckBox()
        Me.LB_ALR_A_STATUS = New System.Windows.Forms.Label()
        Me.TXT_ALR_A_VIRTUAL_STATUS = New System.Windows.Forms.TextBox()
        Me.LB_ALR_B_STATUS = New System.Windows.Forms.Label()
        Me.TXT_ALR_B_VIRTUAL_STATUS = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.CB_ALR_A_ACTIVE = New System.Windows.Forms.CheckBox()
        Me.CB_ALR_A_INACTIVE = New System.Windows.Forms.CheckBox()
        Me.CB_ALR_B_INACTIVE = New System.Windows.Forms.CheckBox()
        Me.CB_ALR_B_ACTIVE = New System.Windows.Forms.CheckBox()
        Me.BT_RESET = New System.Windows.Forms.Button()
        Me.BT_IN_FRC = New System.Windows.Forms.Button()
        Me.BT_OUT_FRC = New System.Windows.Forms.Button()
        Me.CBOX_ALRB_CONTACT = New System.Windows.Forms.CheckBox()
        Me.CBOX_ALRA_CONTACT = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_Input_value = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_Converted_input_value = New System.Windows.Forms.TextBox()
        Me.LB_Unit_InValue = New System.Windows.Forms.Label()
        Me.LB_Unit_InConertedValue = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CBOX_LED_SWITCH
        '
        Me.CBOX_LED_SWITCH.AutoSize = True
        Me.CBOX_LED_SWITCH.Location = New System.Drawing.Point(26, 10)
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
        Me.CBOX_GREEN.Location = New System.Drawing.Point(121, 10)
        Me.CBOX_GREEN.Name = "CBOX_GREEN"
        Me.CBOX_GREEN.Size = New System.Drawing.Size(123, 17)
        Me.CBOX_GREEN.TabIndex = 79
        Me.CBOX_GREEN.Text = "GREEN LED (PWR)"
        Me.CBOX_GREEN.UseVisualStyleBackColor = True
        '
        'CBOX_ALARM_A
        '
        Me.CBOX_ALARM_A.AutoSize = True
        Me.CBOX_ALARM_A.Enabled = False
        Me.CBOX_ALARM_A.Location = New System.Drawing.Point(246, 10)
        Me.CBOX_ALARM_A.Name = "CBOX_ALARM_A"
        Me.CBOX_ALARM_A.Size = New System.Drawing.Size(132, 17)
        Me.CBOX_ALARM_A.TabIndex = 80
        Me.CBOX_ALARM_A.Text = "RED LED ( ALARM A)"
        Me.CBOX_ALARM_A.UseVisualStyleBackColor = True
        '
        'CBOX_ALARM_B
        '
        Me.CBOX_ALARM_B.AutoSize = True
        Me.CBOX_ALARM_B.Enabled = False
        Me.CBOX_ALARM_B.Location = New System.Drawing.Point(380, 10)
        Me.CBOX_ALARM_B.Name = "CBOX_ALARM_B"
        Me.CBOX_ALARM_B.Size = New System.Drawing.Size(132, 17)
        Me.CBOX_ALARM_B.TabIndex = 81
        Me.CBOX_ALARM_B.Text = "RED LED ( ALARM B)"
        Me.CBOX_ALARM_B.UseVisualStyleBackColor = True
        '
        'CBOX_FLT_BRN
        '
        Me.CBOX_FLT_BRN.AutoSize = True
        Me.CBOX_FLT_BRN.Enabled = False
        Me.CBOX_FLT_BRN.Location = New System.Drawing.Point(514, 10)
        Me.CBOX_FLT_BRN.Name = "CBOX_FLT_BRN"
        Me.CBOX_FLT_BRN.Size = New System.Drawing.Size(178, 17)
        Me.CBOX_FLT_BRN.TabIndex = 82
        Me.CBOX_FLT_BRN.Text = "RED LED ( FAULT\BURNOUT)"
        Me.CBOX_FLT_BRN.UseVisualStyleBackColor = True
        '
        'TXT_MODBUS_ERRORS
        '
        Me.TXT_MODBUS_ERRORS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_MODBUS_ERRORS.Location = New System.Drawing.Point(121, 65)
        Me.TXT_MODBUS_ERRORS.Name = "TXT_MODBUS_ERRORS"
        Me.TXT_MODBUS_ERRORS.ReadOnly = True
        Me.TXT_MODBUS_ERRORS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_MODBUS_ERRORS.TabIndex = 42
        Me.TXT_MODBUS_ERRORS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_MODBUS_ERRORS
        '
        Me.LB_MODBUS_ERRORS.Location = New System.Drawing.Point(26, 65)
        Me.LB_MODBUS_ERRORS.Name = "LB_MODBUS_ERRORS"
        Me.LB_MODBUS_ERRORS.Size = New System.Drawing.Size(90, 20)
        Me.LB_MODBUS_ERRORS.TabIndex = 42
        Me.LB_MODBUS_ERRORS.Text = "Modbus errors :"
        Me.LB_MODBUS_ERRORS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_COMMUNICATION_ERRORS
        '
        Me.LB_COMMUNICATION_ERRORS.Location = New System.Drawing.Point(246, 65)
        Me.LB_COMMUNICATION_ERRORS.Name = "LB_COMMUNICATION_ERRORS"
        Me.LB_COMMUNICATION_ERRORS.Size = New System.Drawing.Size(115, 20)
        Me.LB_COMMUNICATION_ERRORS.TabIndex = 84
        Me.LB_COMMUNICATION_ERRORS.Text = "Communication errors :"
        Me.LB_COMMUNICATION_ERRORS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_COMMUNICATION_ERRORS
        '
        Me.TXT_COMMUNICATION_ERRORS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_COMMUNICATION_ERRORS.Location = New System.Drawing.Point(400, 65)
        Me.TXT_COMMUNICATION_ERRORS.Name = "TXT_COMMUNICATION_ERRORS"
        Me.TXT_COMMUNICATION_ERRORS.ReadOnly = True
        Me.TXT_COMMUNICATION_ERRORS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_COMMUNICATION_ERRORS.TabIndex = 83
        Me.TXT_COMMUNICATION_ERRORS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_IN_FRC_SWITCH
        '
        Me.CB_IN_FRC_SWITCH.AutoSize = True
        Me.CB_IN_FRC_SWITCH.Location = New System.Drawing.Point(25, 110)
        Me.CB_IN_FRC_SWITCH.Name = "CB_IN_FRC_SWITCH"
        Me.CB_IN_FRC_SWITCH.Size = New System.Drawing.Size(152, 17)
        Me.CB_IN_FRC_SWITCH.TabIndex = 85
        Me.CB_IN_FRC_SWITCH.Text = "INPUT FORCED SWITCH"
        Me.CB_IN_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'LB_IN_FRC_VALUE
        '
        Me.LB_IN_FRC_VALUE.Location = New System.Drawing.Point(246, 105)
        Me.LB_IN_FRC_VALUE.Name = "LB_IN_FRC_VALUE"
        Me.LB_IN_FRC_VALUE.Size = New System.Drawing.Size(115, 20)
        Me.LB_IN_FRC_VALUE.TabIndex = 87
        Me.LB_IN_FRC_VALUE.Text = "Input forced value :"
        Me.LB_IN_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_FRC_VALUE
        '
        Me.TXT_IN_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_FRC_VALUE.Enabled = False
        Me.TXT_IN_FRC_VALUE.Location = New System.Drawing.Point(400, 105)
        Me.TXT_IN_FRC_VALUE.MaxLength = 6
        Me.TXT_IN_FRC_VALUE.Name = "TXT_IN_FRC_VALUE"
        Me.TXT_IN_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_FRC_VALUE.TabIndex = 86
        Me.TXT_IN_FRC_VALUE.Text = "0"
        Me.TXT_IN_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_OUT_FRC_VALUE
        '
        Me.LB_OUT_FRC_VALUE.Location = New System.Drawing.Point(246, 145)
        Me.LB_OUT_FRC_VALUE.Name = "LB_OUT_FRC_VALUE"
        Me.LB_OUT_FRC_VALUE.Size = New System.Drawing.Size(115, 20)
        Me.LB_OUT_FRC_VALUE.TabIndex = 90
        Me.LB_OUT_FRC_VALUE.Text = "Output forced value :"
        Me.LB_OUT_FRC_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_FRC_VALUE
        '
        Me.TXT_OUT_FRC_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_FRC_VALUE.Enabled = False
        Me.TXT_OUT_FRC_VALUE.Location = New System.Drawing.Point(400, 145)
        Me.TXT_OUT_FRC_VALUE.MaxLength = 6
        Me.TXT_OUT_FRC_VALUE.Name = "TXT_OUT_FRC_VALUE"
        Me.TXT_OUT_FRC_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT_FRC_VALUE.TabIndex = 89
        Me.TXT_OUT_FRC_VALUE.Text = "0"
        Me.TXT_OUT_FRC_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_OUT_FRC_SWITCH
        '
        Me.CB_OUT_FRC_SWITCH.AutoSize = True
        Me.CB_OUT_FRC_SWITCH.Location = New System.Drawing.Point(25, 150)
        Me.CB_OUT_FRC_SWITCH.Name = "CB_OUT_FRC_SWITCH"
        Me.CB_OUT_FRC_SWITCH.Size = New System.Drawing.Size(164, 17)
        Me.CB_OUT_FRC_SWITCH.TabIndex = 88
        Me.CB_OUT_FRC_SWITCH.Text = "OUTPUT FORCED SWITCH"
        Me.CB_OUT_FRC_SWITCH.UseVisualStyleBackColor = True
        '
        'LB_OUT_VIRTUAL_VALUE
        '
        Me.LB_OUT_VIRTUAL_VALUE.Location = New System.Drawing.Point(585, 145)
        Me.LB_OUT_VIRTUAL_VALUE.Name = "LB_OUT_VIRTUAL_VALUE"
        Me.LB_OUT_VIRTUAL_VALUE.Size = New System.Drawing.Size(115, 20)
        Me.LB_OUT_VIRTUAL_VALUE.TabIndex = 92
        Me.LB_OUT_VIRTUAL_VALUE.Text = "Output virtual value :"
        Me.LB_OUT_VIRTUAL_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_VIRTUAL_VALUE
        '
        Me.TXT_OUT_VIRTUAL_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_VIRTUAL_VALUE.Enabled = False
        Me.TXT_OUT_VIRTUAL_VALUE.Location = New System.Drawing.Point(705, 145)
        Me.TXT_OUT_VIRTUAL_VALUE.Name = "TXT_OUT_VIRTUAL_VALUE"
        Me.TXT_OUT_VIRTUAL_VALUE.ReadOnly = True
        Me.TXT_OUT_VIRTUAL_VALUE.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT_VIRTUAL_VALUE.TabIndex = 91
        Me.TXT_OUT_VIRTUAL_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_FRC_ALARM_A_SWITCH
        '
        Me.CB_FRC_ALARM_A_SWITCH.AutoSize = True
        Me.CB_FRC_ALARM_A_SWITCH.Location = New System.Drawing.Point(25, 190)
        Me.CB_FRC_ALARM_A_SWITCH.Name = "CB_FRC_ALARM_A_SWITCH"
        Me.CB_FRC_ALARM_A_SWITCH.Size = New System.Drawing.Size(166, 17)
        Me.CB_FRC_ALARM_A_SWITCH.TabIndex = 93
        Me.CB_FRC_ALARM_A_SWITCH.Text = "ALARM A FORCED SWITCH"
        Me.CB_FRC_ALARM_A_SWITCH.UseVisualStyleBackColor = True
        '
        'CB_FRC_ALARM_B_SWITCH
        '
        Me.CB_FRC_ALARM_B_SWITCH.AutoSize = True
        Me.CB_FRC_ALARM_B_SWITCH.Location = New System.Drawing.Point(25, 230)
        Me.CB_FRC_ALARM_B_SWITCH.Name = "CB_FRC_ALARM_B_SWITCH"
        Me.CB_FRC_ALARM_B_SWITCH.Size = New System.Drawing.Size(166, 17)
        Me.CB_FRC_ALARM_B_SWITCH.TabIndex = 96
        Me.CB_FRC_ALARM_B_SWITCH.Text = "ALARM B FORCED SWITCH"
        Me.CB_FRC_ALARM_B_SWITCH.UseVisualStyleBackColor = True
        '
        'LB_ALR_A_STATUS
        '
        Me.LB_ALR_A_STATUS.Location = New System.Drawing.Point(585, 188)
        Me.LB_ALR_A_STATUS.Name = "LB_ALR_A_STATUS"
        Me.LB_ALR_A_STATUS.Size = New System.Drawing.Size(115, 20)
        Me.LB_ALR_A_STATUS.TabIndex = 100
        Me.LB_ALR_A_STATUS.Text = "Alarm A virtual status :"
        Me.LB_ALR_A_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_ALR_A_VIRTUAL_STATUS
        '
        Me.TXT_ALR_A_VIRTUAL_STATUS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_ALR_A_VIRTUAL_STATUS.Enabled = False
        Me.TXT_ALR_A_VIRTUAL_STATUS.Location = New System.Drawing.Point(705, 188)
        Me.TXT_ALR_A_VIRTUAL_STATUS.Name = "TXT_ALR_A_VIRTUAL_STATUS"
        Me.TXT_ALR_A_VIRTUAL_STATUS.ReadOnly = True
        Me.TXT_ALR_A_VIRTUAL_STATUS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_ALR_A_VIRTUAL_STATUS.TabIndex = 99
        Me.TXT_ALR_A_VIRTUAL_STATUS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_ALR_B_STATUS
        '
        Me.LB_ALR_B_STATUS.Location = New System.Drawing.Point(585, 228)
        Me.LB_ALR_B_STATUS.Name = "LB_ALR_B_STATUS"
        Me.LB_ALR_B_STATUS.Size = New System.Drawing.Size(115, 20)
        Me.LB_ALR_B_STATUS.TabIndex = 102
        Me.LB_ALR_B_STATUS.Text = "Alarm B virtual status :"
        Me.LB_ALR_B_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_ALR_B_VIRTUAL_STATUS
        '
        Me.TXT_ALR_B_VIRTUAL_STATUS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_ALR_B_VIRTUAL_STATUS.Enabled = False
        Me.TXT_ALR_B_VIRTUAL_STATUS.Location = New System.Drawing.Point(705, 228)
        Me.TXT_ALR_B_VIRTUAL_STATUS.Name = "TXT_ALR_B_VIRTUAL_STATUS"
        Me.TXT_ALR_B_VIRTUAL_STATUS.ReadOnly = True
        Me.TXT_ALR_B_VIRTUAL_STATUS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_ALR_B_VIRTUAL_STATUS.TabIndex = 101
        Me.TXT_ALR_B_VIRTUAL_STATUS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(772, 350)
        Me.ShapeContainer1.TabIndex = 103
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = -5
        Me.LineShape7.X2 = 768
        Me.LineShape7.Y1 = 295
        Me.LineShape7.Y2 = 295
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = -1
        Me.LineShape6.X2 = 772
        Me.LineShape6.Y1 = 255
        Me.LineShape6.Y2 = 255
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = -3
        Me.LineShape5.X2 = 772
        Me.LineShape5.Y1 = 215
        Me.LineShape5.Y2 = 215
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 0
        Me.LineShape4.X2 = 772
        Me.LineShape4.Y1 = 175
        Me.LineShape4.Y2 = 175
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 0
        Me.LineShape3.X2 = 772
        Me.LineShape3.Y1 = 135
        Me.LineShape3.Y2 = 135
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 772
        Me.LineShape2.Y1 = 95
        Me.LineShape2.Y2 = 95
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 772
        Me.LineShape1.Y1 = 55
        Me.LineShape1.Y2 = 55
        '
        'CB_ALR_A_ACTIVE
        '
        Me.CB_ALR_A_ACTIVE.AutoSize = True
        Me.CB_ALR_A_ACTIVE.Enabled = False
        Me.CB_ALR_A_ACTIVE.Location = New System.Drawing.Point(400, 190)
        Me.CB_ALR_A_ACTIVE.Name = "CB_ALR_A_ACTIVE"
        Me.CB_ALR_A_ACTIVE.Size = New System.Drawing.Size(64, 17)
        Me.CB_ALR_A_ACTIVE.TabIndex = 104
        Me.CB_ALR_A_ACTIVE.Text = "ACTIVE"
        Me.CB_ALR_A_ACTIVE.UseVisualStyleBackColor = True
        '
        'CB_ALR_A_INACTIVE
        '
        Me.CB_ALR_A_INACTIVE.AutoSize = True
        Me.CB_ALR_A_INACTIVE.Checked = True
        Me.CB_ALR_A_INACTIVE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_ALR_A_INACTIVE.Enabled = False
        Me.CB_ALR_A_INACTIVE.Location = New System.Drawing.Point(246, 190)
        Me.CB_ALR_A_INACTIVE.Name = "CB_ALR_A_INACTIVE"
        Me.CB_ALR_A_INACTIVE.Size = New System.Drawing.Size(75, 17)
        Me.CB_ALR_A_INACTIVE.TabIndex = 105
        Me.CB_ALR_A_INACTIVE.Text = "INACTIVE"
        Me.CB_ALR_A_INACTIVE.UseVisualStyleBackColor = True
        '
        'CB_ALR_B_INACTIVE
        '
        Me.CB_ALR_B_INACTIVE.AutoSize = True
        Me.CB_ALR_B_INACTIVE.Checked = True
        Me.CB_ALR_B_INACTIVE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_ALR_B_INACTIVE.Enabled = False
        Me.CB_ALR_B_INACTIVE.Location = New System.Drawing.Point(246, 230)
        Me.CB_ALR_B_INACTIVE.Name = "CB_ALR_B_INACTIVE"
        Me.CB_ALR_B_INACTIVE.Size = New System.Drawing.Size(75, 17)
        Me.CB_ALR_B_INACTIVE.TabIndex = 107
        Me.CB_ALR_B_INACTIVE.Text = "INACTIVE"
        Me.CB_ALR_B_INACTIVE.UseVisualStyleBackColor = True
        '
        'CB_ALR_B_ACTIVE
        '
        Me.CB_ALR_B_ACTIVE.AutoSize = True
        Me.CB_ALR_B_ACTIVE.Enabled = False
        Me.CB_ALR_B_ACTIVE.Location = New System.Drawing.Point(400, 230)
        Me.CB_ALR_B_ACTIVE.Name = "CB_ALR_B_ACTIVE"
        Me.CB_ALR_B_ACTIVE.Size = New System.Drawing.Size(64, 17)
        Me.CB_ALR_B_ACTIVE.TabIndex = 106
        Me.CB_ALR_B_ACTIVE.Text = "ACTIVE"
        Me.CB_ALR_B_ACTIVE.UseVisualStyleBackColor = True
        '
        'BT_RESET
        '
        Me.BT_RESET.Location = New System.Drawing.Point(494, 63)
        Me.BT_RESET.Name = "BT_RESET"
        Me.BT_RESET.Size = New System.Drawing.Size(75, 23)
        Me.BT_RESET.TabIndex = 108
        Me.BT_RESET.Text = "Reset errors"
        Me.BT_RESET.UseVisualStyleBackColor = True
        '
        'BT_IN_FRC
        '
        Me.BT_IN_FRC.Location = New System.Drawing.Point(494, 103)
        Me.BT_IN_FRC.Name = "BT_IN_FRC"
        Me.BT_IN_FRC.Size = New System.Drawing.Size(75, 23)
        Me.BT_IN_FRC.TabIndex = 109
        Me.BT_IN_FRC.Text = "Force"
        Me.BT_IN_FRC.UseVisualStyleBackColor = True
        '
        'BT_OUT_FRC
        '
        Me.BT_OUT_FRC.Location = New System.Drawing.Point(494, 143)
        Me.BT_OUT_FRC.Name = "BT_OUT_FRC"
        Me.BT_OUT_FRC.Size = New System.Drawing.Size(75, 23)
        Me.BT_OUT_FRC.TabIndex = 110
        Me.BT_OUT_FRC.Text = "Force"
        Me.BT_OUT_FRC.UseVisualStyleBackColor = True
        '
        'CBOX_ALRB_CONTACT
        '
        Me.CBOX_ALRB_CONTACT.AutoSize = True
        Me.CBOX_ALRB_CONTACT.Enabled = False
        Me.CBOX_ALRB_CONTACT.Location = New System.Drawing.Point(380, 30)
        Me.CBOX_ALRB_CONTACT.Name = "CBOX_ALRB_CONTACT"
        Me.CBOX_ALRB_CONTACT.Size = New System.Drawing.Size(168, 17)
        Me.CBOX_ALRB_CONTACT.TabIndex = 112
        Me.CBOX_ALRB_CONTACT.Text = "ALARM B ACTIVE/INACTIVE"
        Me.CBOX_ALRB_CONTACT.UseVisualStyleBackColor = True
        '
        'CBOX_ALRA_CONTACT
        '
        Me.CBOX_ALRA_CONTACT.AutoSize = True
        Me.CBOX_ALRA_CONTACT.Enabled = False
        Me.CBOX_ALRA_CONTACT.Location = New System.Drawing.Point(121, 30)
        Me.CBOX_ALRA_CONTACT.Name = "CBOX_ALRA_CONTACT"
        Me.CBOX_ALRA_CONTACT.Size = New System.Drawing.Size(168, 17)
        Me.CBOX_ALRA_CONTACT.TabIndex = 111
        Me.CBOX_ALRA_CONTACT.Text = "ALARM A ACTIVE/INACTIVE"
        Me.CBOX_ALRA_CONTACT.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(25, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Input  value :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Input_value
        '
        Me.TXT_Input_value.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Input_value.Location = New System.Drawing.Point(100, 265)
        Me.TXT_Input_value.MaxLength = 6
        Me.TXT_Input_value.Name = "TXT_Input_value"
        Me.TXT_Input_value.ReadOnly = True
        Me.TXT_Input_value.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Input_value.TabIndex = 113
        Me.TXT_Input_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(245, 270)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 20)
        Me.Label2.TabIndex = 116
        Me.Label2.Text = "Converted input value :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Converted_input_value
        '
        Me.TXT_Converted_input_value.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Converted_input_value.Location = New System.Drawing.Point(360, 265)
        Me.TXT_Converted_input_value.MaxLength = 6
        Me.TXT_Converted_input_value.Name = "TXT_Converted_input_value"
        Me.TXT_Converted_input_value.ReadOnly = True
        Me.TXT_Converted_input_value.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Converted_input_value.TabIndex = 115
        Me.TXT_Converted_input_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Unit_InValue
        '
        Me.LB_Unit_InValue.Location = New System.Drawing.Point(160, 265)
        Me.LB_Unit_InValue.Name = "LB_Unit_InValue"
        Me.LB_Unit_InValue.Size = New System.Drawing.Size(55, 20)
        Me.LB_Unit_InValue.TabIndex = 117
        Me.LB_Unit_InValue.Text = "---"
        Me.LB_Unit_InValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_Unit_InConertedValue
        '
        Me.LB_Unit_InConertedValue.Location = New System.Drawing.Point(420, 265)
        Me.LB_Unit_InConertedValue.Name = "LB_Unit_InConertedValue"
        Me.LB_Unit_InConertedValue.Size = New System.Drawing.Size(70, 20)
        Me.LB_Unit_InConertedValue.TabIndex = 118
        Me.LB_Unit_InConertedValue.Text = "---"
        Me.LB_Unit_InConertedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pnl_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LB_Unit_InConertedValue)
        Me.Controls.Add(Me.LB_Unit_InValue)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TXT_Converted_input_value)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXT_Input_value)
        Me.Controls.Add(Me.CBOX_ALRB_CONTACT)
        Me.Controls.Add(Me.CBOX_ALRA_CONTACT)
        Me.Controls.Add(Me.BT_OUT_FRC)
        Me.Controls.Add(Me.BT_IN_FRC)
        Me.Controls.Add(Me.BT_RESET)
        Me.Controls.Add(Me.CB_ALR_B_INACTIVE)
        Me.Controls.Add(Me.CB_ALR_B_ACTIVE)
        Me.Controls.Add(Me.CB_ALR_A_INACTIVE)
        Me.Controls.Add(Me.CB_ALR_A_ACTIVE)
        Me.Controls.Add(Me.LB_ALR_B_STATUS)
        Me.Controls.Add(Me.TXT_ALR_B_VIRTUAL_STATUS)
        Me.Controls.Add(Me.LB_ALR_A_STATUS)
        Me.Controls.Add(Me.TXT_ALR_A_VIRTUAL_STATUS)
        Me.Controls.Add(Me.CB_FRC_ALARM_B_SWITCH)
        Me.Controls.Add(Me.CB_FRC_ALARM_A_SWITCH)
        Me.Controls.Add(Me.LB_OUT_VIRTUAL_VALUE)
        Me.Controls.Add(Me.TXT_OUT_VIRTUAL_VALUE)
        Me.Controls.Add(Me.LB_OUT_FRC_VALUE)
        Me.Controls.Add(Me.TXT_OUT_FRC_VALUE)
        Me.Controls.Add(Me.CB_OUT_FRC_SWITCH)
        Me.Controls.Add(Me.LB_IN_FRC_VALUE)
        Me.Controls.Add(Me.TXT_IN_FRC_VALUE)
        Me.Controls.Add(Me.CB_IN_FRC_SWITCH)
        Me.Controls.Add(Me.LB_COMMUNICATION_ERRORS)
        Me.Controls.Add(Me.TXT_COMMUNICATION_ERRORS)
        Me.Controls.Add(Me.LB_MODBUS_ERRORS)
        Me.Controls.Add(Me.TXT_MODBUS_ERRORS)
        Me.Controls.Add(Me.CBOX_FLT_BRN)
        Me.Controls.Add(Me.CBOX_ALARM_B)
        Me.Controls.Add(Me.CBOX_ALARM_A)
        Me.Controls.Add(Me.CBOX_GREEN)
        Me.Controls.Add(Me.CBOX_LED_SWITCH)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Enabled = False
        Me.Name = "Pnl_Debug"
        Me.Size = New System.Drawing.Size(772, 350)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBOX_LED_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_GREEN As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_ALARM_A As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_ALARM_B As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_FLT_BRN As System.Windows.Forms.CheckBox
    Public WithEvents TXT_MODBUS_ERRORS As System.Windows.Forms.TextBox
    Friend WithEvents LB_MODBUS_ERRORS As System.Windows.Forms.Label

    Friend WithEvents LB_COMMUNICATION_ERRORS As System.Windows.Forms.Label
    Public WithEvents TXT_COMMUNICATION_ERRORS As System.Windows.Forms.TextBox
    Friend WithEvents CB_IN_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents LB_IN_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_IN_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LB_OUT_FRC_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_FRC_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_OUT_FRC_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents LB_OUT_VIRTUAL_VALUE As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_VIRTUAL_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_FRC_ALARM_A_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents CB_FRC_ALARM_B_SWITCH As System.Windows.Forms.CheckBox
    Friend WithEvents LB_ALR_A_STATUS As System.Windows.Forms.Label
    Public WithEvents TXT_ALR_A_VIRTUAL_STATUS As System.Windows.Forms.TextBox
    Friend WithEvents LB_ALR_B_STATUS As System.Windows.Forms.Label
    Public WithEvents TXT_ALR_B_VIRTUAL_STATUS As System.Windows.Forms.TextBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents CB_ALR_A_ACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents CB_ALR_A_INACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents CB_ALR_B_INACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents CB_ALR_B_ACTIVE As System.Windows.Forms.CheckBox
    Friend WithEvents BT_RESET As System.Windows.Forms.Button
    Friend WithEvents BT_IN_FRC As System.Windows.Forms.Button
    Friend WithEvents BT_OUT_FRC As System.Windows.Forms.Button
    Friend WithEvents CBOX_ALRB_CONTACT As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_ALRA_CONTACT As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TXT_Input_value As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TXT_Converted_input_value As System.Windows.Forms.TextBox
    Friend WithEvents LB_Unit_InValue As System.Windows.Forms.Label
    Friend WithEvents LB_Unit_InConertedValue As System.Windows.Forms.Label

End Class
