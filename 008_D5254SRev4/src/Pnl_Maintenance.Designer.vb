<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Maintenance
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
        Me.BTN_MNT_INACTIVE = New System.Windows.Forms.Button()
        Me.TM_RED_LED = New System.Windows.Forms.Timer(Me.components)
        Me.GB_MAINTENANCE = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RB_ON = New System.Windows.Forms.RadioButton()
        Me.RB_OFF = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BT_MAINTENANCE_MODE = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BT_NORMAL_OPERATION = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LB_VIRTUAL_OUTPUT = New System.Windows.Forms.Label()
        Me.TXT_VIRTUAL_OUTPUT = New System.Windows.Forms.TextBox()
        Me.LB_IN_MEAS_DATA = New System.Windows.Forms.Label()
        Me.TXT_IN_MEAS_DATA = New System.Windows.Forms.TextBox()
        Me.GB_AlarmStatus1 = New System.Windows.Forms.GroupBox()
        Me.CC_ALR_B = New CommonDll.CC_Alarm()
        Me.lbl_Alarm1_2 = New System.Windows.Forms.Label()
        Me.CC_ALR_A = New CommonDll.CC_Alarm()
        Me.lbl_Alarm1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BTN_ACK = New System.Windows.Forms.Button()
        Me.TM_GREEN_LED = New System.Windows.Forms.Timer(Me.components)
        Me.GB_MAINTENANCE.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GB_AlarmStatus1.SuspendLayout
        Me.SuspendLayout
        '
        'BTN_MNT_INACTIVE
        '
        Me.BTN_MNT_INACTIVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BTN_MNT_INACTIVE.Location = New System.Drawing.Point(340, 453)
        Me.BTN_MNT_INACTIVE.Name = "BTN_MNT_INACTIVE"
        Me.BTN_MNT_INACTIVE.Size = New System.Drawing.Size(105, 50)
        Me.BTN_MNT_INACTIVE.TabIndex = 1
        Me.BTN_MNT_INACTIVE.Text = "EXIT"
        Me.BTN_MNT_INACTIVE.UseVisualStyleBackColor = true
        '
        'TM_RED_LED
        '
        Me.TM_RED_LED.Interval = 500
        '
        'GB_MAINTENANCE
        '
        Me.GB_MAINTENANCE.Controls.Add(Me.GroupBox2)
        Me.GB_MAINTENANCE.Controls.Add(Me.Label2)
        Me.GB_MAINTENANCE.Controls.Add(Me.BT_MAINTENANCE_MODE)
        Me.GB_MAINTENANCE.Controls.Add(Me.Label1)
        Me.GB_MAINTENANCE.Controls.Add(Me.BT_NORMAL_OPERATION)
        Me.GB_MAINTENANCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GB_MAINTENANCE.Location = New System.Drawing.Point(4, 31)
        Me.GB_MAINTENANCE.Name = "GB_MAINTENANCE"
        Me.GB_MAINTENANCE.Size = New System.Drawing.Size(380, 385)
        Me.GB_MAINTENANCE.TabIndex = 2
        Me.GB_MAINTENANCE.TabStop = false
        Me.GB_MAINTENANCE.Text = "MAINTENANCE"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_ON)
        Me.GroupBox2.Controls.Add(Me.RB_OFF)
        Me.GroupBox2.Location = New System.Drawing.Point(28, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Maintenance mode status"
        '
        'RB_ON
        '
        Me.RB_ON.AutoSize = true
        Me.RB_ON.Location = New System.Drawing.Point(57, 27)
        Me.RB_ON.Name = "RB_ON"
        Me.RB_ON.Size = New System.Drawing.Size(74, 20)
        Me.RB_ON.TabIndex = 4
        Me.RB_ON.Text = "ACTIVE"
        Me.RB_ON.UseVisualStyleBackColor = true
        '
        'RB_OFF
        '
        Me.RB_OFF.AutoSize = true
        Me.RB_OFF.Checked = true
        Me.RB_OFF.Location = New System.Drawing.Point(57, 53)
        Me.RB_OFF.Name = "RB_OFF"
        Me.RB_OFF.Size = New System.Drawing.Size(87, 20)
        Me.RB_OFF.TabIndex = 5
        Me.RB_OFF.TabStop = true
        Me.RB_OFF.Text = "INACTIVE"
        Me.RB_OFF.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(84, 262)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Maintenance mode"
        '
        'BT_MAINTENANCE_MODE
        '
        Me.BT_MAINTENANCE_MODE.BackColor = System.Drawing.Color.MistyRose
        Me.BT_MAINTENANCE_MODE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BT_MAINTENANCE_MODE.Enabled = false
        Me.BT_MAINTENANCE_MODE.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.BT_MAINTENANCE_MODE.FlatAppearance.BorderSize = 0
        Me.BT_MAINTENANCE_MODE.Location = New System.Drawing.Point(28, 245)
        Me.BT_MAINTENANCE_MODE.Name = "BT_MAINTENANCE_MODE"
        Me.BT_MAINTENANCE_MODE.Size = New System.Drawing.Size(50, 50)
        Me.BT_MAINTENANCE_MODE.TabIndex = 2
        Me.BT_MAINTENANCE_MODE.UseVisualStyleBackColor = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(84, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Normal operation"
        '
        'BT_NORMAL_OPERATION
        '
        Me.BT_NORMAL_OPERATION.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BT_NORMAL_OPERATION.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BT_NORMAL_OPERATION.Enabled = false
        Me.BT_NORMAL_OPERATION.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.BT_NORMAL_OPERATION.FlatAppearance.BorderSize = 0
        Me.BT_NORMAL_OPERATION.Location = New System.Drawing.Point(28, 80)
        Me.BT_NORMAL_OPERATION.Name = "BT_NORMAL_OPERATION"
        Me.BT_NORMAL_OPERATION.Size = New System.Drawing.Size(50, 50)
        Me.BT_NORMAL_OPERATION.TabIndex = 0
        Me.BT_NORMAL_OPERATION.UseVisualStyleBackColor = false
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LB_VIRTUAL_OUTPUT)
        Me.GroupBox1.Controls.Add(Me.TXT_VIRTUAL_OUTPUT)
        Me.GroupBox1.Controls.Add(Me.LB_IN_MEAS_DATA)
        Me.GroupBox1.Controls.Add(Me.TXT_IN_MEAS_DATA)
        Me.GroupBox1.Controls.Add(Me.GB_AlarmStatus1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.BTN_ACK)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(400, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 385)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "ACKNOWLEDEGEMENT"
        '
        'LB_VIRTUAL_OUTPUT
        '
        Me.LB_VIRTUAL_OUTPUT.AutoSize = true
        Me.LB_VIRTUAL_OUTPUT.Location = New System.Drawing.Point(72, 168)
        Me.LB_VIRTUAL_OUTPUT.Name = "LB_VIRTUAL_OUTPUT"
        Me.LB_VIRTUAL_OUTPUT.Size = New System.Drawing.Size(111, 16)
        Me.LB_VIRTUAL_OUTPUT.TabIndex = 92
        Me.LB_VIRTUAL_OUTPUT.Text = "Virtual output [µA]"
        '
        'TXT_VIRTUAL_OUTPUT
        '
        Me.TXT_VIRTUAL_OUTPUT.Location = New System.Drawing.Point(210, 165)
        Me.TXT_VIRTUAL_OUTPUT.Name = "TXT_VIRTUAL_OUTPUT"
        Me.TXT_VIRTUAL_OUTPUT.ReadOnly = true
        Me.TXT_VIRTUAL_OUTPUT.Size = New System.Drawing.Size(73, 22)
        Me.TXT_VIRTUAL_OUTPUT.TabIndex = 91
        Me.TXT_VIRTUAL_OUTPUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LB_IN_MEAS_DATA
        '
        Me.LB_IN_MEAS_DATA.Location = New System.Drawing.Point(72, 134)
        Me.LB_IN_MEAS_DATA.Name = "LB_IN_MEAS_DATA"
        Me.LB_IN_MEAS_DATA.Size = New System.Drawing.Size(132, 16)
        Me.LB_IN_MEAS_DATA.TabIndex = 90
        Me.LB_IN_MEAS_DATA.Text = "Measured value"
        '
        'TXT_IN_MEAS_DATA
        '
        Me.TXT_IN_MEAS_DATA.Location = New System.Drawing.Point(210, 130)
        Me.TXT_IN_MEAS_DATA.Name = "TXT_IN_MEAS_DATA"
        Me.TXT_IN_MEAS_DATA.ReadOnly = true
        Me.TXT_IN_MEAS_DATA.Size = New System.Drawing.Size(73, 22)
        Me.TXT_IN_MEAS_DATA.TabIndex = 89
        Me.TXT_IN_MEAS_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GB_AlarmStatus1
        '
        Me.GB_AlarmStatus1.Controls.Add(Me.CC_ALR_B)
        Me.GB_AlarmStatus1.Controls.Add(Me.lbl_Alarm1_2)
        Me.GB_AlarmStatus1.Controls.Add(Me.CC_ALR_A)
        Me.GB_AlarmStatus1.Controls.Add(Me.lbl_Alarm1)
        Me.GB_AlarmStatus1.Location = New System.Drawing.Point(133, 205)
        Me.GB_AlarmStatus1.Name = "GB_AlarmStatus1"
        Me.GB_AlarmStatus1.Size = New System.Drawing.Size(150, 50)
        Me.GB_AlarmStatus1.TabIndex = 87
        Me.GB_AlarmStatus1.TabStop = false
        Me.GB_AlarmStatus1.Text = "Alarm Status"
        '
        'CC_ALR_B
        '
        Me.CC_ALR_B._BoxColorIndex = 0
        Me.CC_ALR_B._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer)), System.Drawing.Color.Red}
        Me.CC_ALR_B._ColorVisible = true
        Me.CC_ALR_B.Location = New System.Drawing.Point(79, 20)
        Me.CC_ALR_B.Name = "CC_ALR_B"
        Me.CC_ALR_B.Size = New System.Drawing.Size(10, 20)
        Me.CC_ALR_B.TabIndex = 86
        '
        'lbl_Alarm1_2
        '
        Me.lbl_Alarm1_2.AutoSize = true
        Me.lbl_Alarm1_2.Location = New System.Drawing.Point(99, 25)
        Me.lbl_Alarm1_2.Name = "lbl_Alarm1_2"
        Me.lbl_Alarm1_2.Size = New System.Drawing.Size(55, 16)
        Me.lbl_Alarm1_2.TabIndex = 85
        Me.lbl_Alarm1_2.Text = "Alarm B"
        '
        'CC_ALR_A
        '
        Me.CC_ALR_A._BoxColorIndex = 0
        Me.CC_ALR_A._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer)), System.Drawing.Color.Red}
        Me.CC_ALR_A._ColorVisible = true
        Me.CC_ALR_A.Location = New System.Drawing.Point(6, 20)
        Me.CC_ALR_A.Name = "CC_ALR_A"
        Me.CC_ALR_A.Size = New System.Drawing.Size(10, 20)
        Me.CC_ALR_A.TabIndex = 81
        '
        'lbl_Alarm1
        '
        Me.lbl_Alarm1.AutoSize = true
        Me.lbl_Alarm1.Location = New System.Drawing.Point(26, 25)
        Me.lbl_Alarm1.Name = "lbl_Alarm1"
        Me.lbl_Alarm1.Size = New System.Drawing.Size(55, 16)
        Me.lbl_Alarm1.TabIndex = 84
        Me.lbl_Alarm1.Text = "Alarm A"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(160, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Acknowledegement alarms"
        '
        'BTN_ACK
        '
        Me.BTN_ACK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BTN_ACK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BTN_ACK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.BTN_ACK.FlatAppearance.BorderSize = 0
        Me.BTN_ACK.Location = New System.Drawing.Point(49, 317)
        Me.BTN_ACK.Name = "BTN_ACK"
        Me.BTN_ACK.Size = New System.Drawing.Size(105, 50)
        Me.BTN_ACK.TabIndex = 7
        Me.BTN_ACK.Text = "PRESS"
        Me.BTN_ACK.UseVisualStyleBackColor = false
        '
        'TM_GREEN_LED
        '
        Me.TM_GREEN_LED.Interval = 500
        '
        'Pnl_Maintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB_MAINTENANCE)
        Me.Controls.Add(Me.BTN_MNT_INACTIVE)
        Me.MaximumSize = New System.Drawing.Size(785, 535)
        Me.MinimumSize = New System.Drawing.Size(785, 535)
        Me.Name = "Pnl_Maintenance"
        Me.Size = New System.Drawing.Size(785, 535)
        Me.GB_MAINTENANCE.ResumeLayout(false)
        Me.GB_MAINTENANCE.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GB_AlarmStatus1.ResumeLayout(false)
        Me.GB_AlarmStatus1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents BTN_MNT_INACTIVE As System.Windows.Forms.Button
    Friend WithEvents TM_RED_LED As System.Windows.Forms.Timer
    Friend WithEvents GB_MAINTENANCE As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_ON As System.Windows.Forms.RadioButton
    Friend WithEvents RB_OFF As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BT_MAINTENANCE_MODE As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BT_NORMAL_OPERATION As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BTN_ACK As System.Windows.Forms.Button
    Friend WithEvents TM_GREEN_LED As System.Windows.Forms.Timer
    Private WithEvents GB_AlarmStatus1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Alarm1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Alarm1 As System.Windows.Forms.Label
    Public WithEvents CC_ALR_B As CommonDll.CC_Alarm
    Public WithEvents CC_ALR_A As CommonDll.CC_Alarm
    Public WithEvents TXT_VIRTUAL_OUTPUT As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN_MEAS_DATA As System.Windows.Forms.TextBox
    Public WithEvents LB_VIRTUAL_OUTPUT As System.Windows.Forms.Label
    Public WithEvents LB_IN_MEAS_DATA As System.Windows.Forms.Label

End Class
