<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Alarm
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
        Me.LB_AlrLock = New System.Windows.Forms.Label()
        Me.GB_Alarm = New System.Windows.Forms.GroupBox()
        Me.LB_Condition = New System.Windows.Forms.Label()
        Me.CB_Condition = New System.Windows.Forms.ComboBox()
        Me.LBL_InCaseOfFault = New System.Windows.Forms.Label()
        Me.CB_InCaseOfFault = New System.Windows.Forms.ComboBox()
        Me.LB_Unit_4 = New System.Windows.Forms.Label()
        Me.LB_Unit_3 = New System.Windows.Forms.Label()
        Me.LB_Unit_2 = New System.Windows.Forms.Label()
        Me.LB_Unit_1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CBox_AlrLock = New System.Windows.Forms.CheckBox()
        Me.TXT_DelayON = New System.Windows.Forms.TextBox()
        Me.TXT_DelayOFF = New System.Windows.Forms.TextBox()
        Me.LB_DelayON = New System.Windows.Forms.Label()
        Me.LB_DelayOFF = New System.Windows.Forms.Label()
        Me.LB_HighHysteresis = New System.Windows.Forms.Label()
        Me.LB_HighThreshold = New System.Windows.Forms.Label()
        Me.TXT_HighHysteresis = New System.Windows.Forms.TextBox()
        Me.TXT_HighThreshold = New System.Windows.Forms.TextBox()
        Me.LB_LowHysteresis = New System.Windows.Forms.Label()
        Me.LB_LowThreshold = New System.Windows.Forms.Label()
        Me.TXT_LowHysteresis = New System.Windows.Forms.TextBox()
        Me.TXT_LowThreshold = New System.Windows.Forms.TextBox()
        Me.LB_Type = New System.Windows.Forms.Label()
        Me.CB_Type = New System.Windows.Forms.ComboBox()
        Me.Alr_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Alarm.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB_AlrLock
        '
        Me.LB_AlrLock.AutoSize = True
        Me.LB_AlrLock.Location = New System.Drawing.Point(20, 114)
        Me.LB_AlrLock.Name = "LB_AlrLock"
        Me.LB_AlrLock.Size = New System.Drawing.Size(59, 13)
        Me.LB_AlrLock.TabIndex = 138
        Me.LB_AlrLock.Text = "Alarm lock:"
        '
        'GB_Alarm
        '
        Me.GB_Alarm.Controls.Add(Me.LB_Condition)
        Me.GB_Alarm.Controls.Add(Me.CB_Condition)
        Me.GB_Alarm.Controls.Add(Me.LBL_InCaseOfFault)
        Me.GB_Alarm.Controls.Add(Me.CB_InCaseOfFault)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_4)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_3)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_2)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_1)
        Me.GB_Alarm.Controls.Add(Me.Label2)
        Me.GB_Alarm.Controls.Add(Me.Label1)
        Me.GB_Alarm.Controls.Add(Me.CBox_AlrLock)
        Me.GB_Alarm.Controls.Add(Me.LB_AlrLock)
        Me.GB_Alarm.Controls.Add(Me.TXT_DelayON)
        Me.GB_Alarm.Controls.Add(Me.TXT_DelayOFF)
        Me.GB_Alarm.Controls.Add(Me.LB_DelayON)
        Me.GB_Alarm.Controls.Add(Me.LB_DelayOFF)
        Me.GB_Alarm.Controls.Add(Me.LB_HighHysteresis)
        Me.GB_Alarm.Controls.Add(Me.LB_HighThreshold)
        Me.GB_Alarm.Controls.Add(Me.TXT_HighHysteresis)
        Me.GB_Alarm.Controls.Add(Me.TXT_HighThreshold)
        Me.GB_Alarm.Controls.Add(Me.LB_LowHysteresis)
        Me.GB_Alarm.Controls.Add(Me.LB_LowThreshold)
        Me.GB_Alarm.Controls.Add(Me.TXT_LowHysteresis)
        Me.GB_Alarm.Controls.Add(Me.TXT_LowThreshold)
        Me.GB_Alarm.Controls.Add(Me.LB_Type)
        Me.GB_Alarm.Controls.Add(Me.CB_Type)
        Me.GB_Alarm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Alarm.Location = New System.Drawing.Point(0, 0)
        Me.GB_Alarm.MaximumSize = New System.Drawing.Size(320, 420)
        Me.GB_Alarm.MinimumSize = New System.Drawing.Size(320, 420)
        Me.GB_Alarm.Name = "GB_Alarm"
        Me.GB_Alarm.Size = New System.Drawing.Size(320, 420)
        Me.GB_Alarm.TabIndex = 129
        Me.GB_Alarm.TabStop = False
        Me.GB_Alarm.Text = "Alarm "
        '
        'LB_Condition
        '
        Me.LB_Condition.AutoSize = True
        Me.LB_Condition.Location = New System.Drawing.Point(20, 140)
        Me.LB_Condition.Name = "LB_Condition"
        Me.LB_Condition.Size = New System.Drawing.Size(141, 13)
        Me.LB_Condition.TabIndex = 151
        Me.LB_Condition.Text = "NO Contact position in alarm"
        '
        'CB_Condition
        '
        Me.CB_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Condition.FormattingEnabled = True
        Me.CB_Condition.Items.AddRange(New Object() {"Open", "Closed"})
        Me.CB_Condition.Location = New System.Drawing.Point(180, 139)
        Me.CB_Condition.Name = "CB_Condition"
        Me.CB_Condition.Size = New System.Drawing.Size(121, 21)
        Me.CB_Condition.TabIndex = 152
        '
        'LBL_InCaseOfFault
        '
        Me.LBL_InCaseOfFault.AutoSize = True
        Me.LBL_InCaseOfFault.Location = New System.Drawing.Point(20, 166)
        Me.LBL_InCaseOfFault.Name = "LBL_InCaseOfFault"
        Me.LBL_InCaseOfFault.Size = New System.Drawing.Size(119, 13)
        Me.LBL_InCaseOfFault.TabIndex = 149
        Me.LBL_InCaseOfFault.Text = "In case of input burnout"
        '
        'CB_InCaseOfFault
        '
        Me.CB_InCaseOfFault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_InCaseOfFault.FormattingEnabled = True
        Me.CB_InCaseOfFault.Items.AddRange(New Object() {"Ignore", "Lock", "Alarm active", "Alarm inactive"})
        Me.CB_InCaseOfFault.Location = New System.Drawing.Point(180, 165)
        Me.CB_InCaseOfFault.Name = "CB_InCaseOfFault"
        Me.CB_InCaseOfFault.Size = New System.Drawing.Size(121, 21)
        Me.CB_InCaseOfFault.TabIndex = 150
        '
        'LB_Unit_4
        '
        Me.LB_Unit_4.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_4.Location = New System.Drawing.Point(234, 269)
        Me.LB_Unit_4.Name = "LB_Unit_4"
        Me.LB_Unit_4.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_4.TabIndex = 147
        Me.LB_Unit_4.Text = "[°C]"
        '
        'LB_Unit_3
        '
        Me.LB_Unit_3.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_3.Location = New System.Drawing.Point(234, 244)
        Me.LB_Unit_3.Name = "LB_Unit_3"
        Me.LB_Unit_3.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_3.TabIndex = 146
        Me.LB_Unit_3.Text = "[°C]"
        '
        'LB_Unit_2
        '
        Me.LB_Unit_2.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_2.Location = New System.Drawing.Point(234, 219)
        Me.LB_Unit_2.Name = "LB_Unit_2"
        Me.LB_Unit_2.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_2.TabIndex = 145
        Me.LB_Unit_2.Text = "[°C]"
        '
        'LB_Unit_1
        '
        Me.LB_Unit_1.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_1.Location = New System.Drawing.Point(234, 194)
        Me.LB_Unit_1.Name = "LB_Unit_1"
        Me.LB_Unit_1.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_1.TabIndex = 144
        Me.LB_Unit_1.Text = "[°C]"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(234, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 143
        Me.Label2.Text = "[s]"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(234, 319)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "[s]"
        '
        'CBox_AlrLock
        '
        Me.CBox_AlrLock.AutoSize = True
        Me.CBox_AlrLock.Location = New System.Drawing.Point(180, 113)
        Me.CBox_AlrLock.Name = "CBox_AlrLock"
        Me.CBox_AlrLock.Size = New System.Drawing.Size(15, 14)
        Me.CBox_AlrLock.TabIndex = 139
        Me.CBox_AlrLock.UseVisualStyleBackColor = True
        '
        'TXT_DelayON
        '
        Me.TXT_DelayON.Location = New System.Drawing.Point(180, 291)
        Me.TXT_DelayON.MaxLength = 6
        Me.TXT_DelayON.Name = "TXT_DelayON"
        Me.TXT_DelayON.Size = New System.Drawing.Size(48, 20)
        Me.TXT_DelayON.TabIndex = 46
        Me.TXT_DelayON.Text = "0"
        Me.TXT_DelayON.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_DelayOFF
        '
        Me.TXT_DelayOFF.Location = New System.Drawing.Point(180, 316)
        Me.TXT_DelayOFF.MaxLength = 6
        Me.TXT_DelayOFF.Name = "TXT_DelayOFF"
        Me.TXT_DelayOFF.Size = New System.Drawing.Size(48, 20)
        Me.TXT_DelayOFF.TabIndex = 47
        Me.TXT_DelayOFF.Text = "0"
        Me.TXT_DelayOFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_DelayON
        '
        Me.LB_DelayON.Location = New System.Drawing.Point(20, 296)
        Me.LB_DelayON.Name = "LB_DelayON"
        Me.LB_DelayON.Size = New System.Drawing.Size(65, 13)
        Me.LB_DelayON.TabIndex = 15
        Me.LB_DelayON.Text = "On delay [s]"
        '
        'LB_DelayOFF
        '
        Me.LB_DelayOFF.Location = New System.Drawing.Point(20, 322)
        Me.LB_DelayOFF.Name = "LB_DelayOFF"
        Me.LB_DelayOFF.Size = New System.Drawing.Size(65, 13)
        Me.LB_DelayOFF.TabIndex = 13
        Me.LB_DelayOFF.Text = "Off delay [s]"
        '
        'LB_HighHysteresis
        '
        Me.LB_HighHysteresis.Location = New System.Drawing.Point(20, 270)
        Me.LB_HighHysteresis.Name = "LB_HighHysteresis"
        Me.LB_HighHysteresis.Size = New System.Drawing.Size(105, 13)
        Me.LB_HighHysteresis.TabIndex = 11
        Me.LB_HighHysteresis.Text = "High hysteresis"
        '
        'LB_HighThreshold
        '
        Me.LB_HighThreshold.Location = New System.Drawing.Point(20, 244)
        Me.LB_HighThreshold.Name = "LB_HighThreshold"
        Me.LB_HighThreshold.Size = New System.Drawing.Size(94, 13)
        Me.LB_HighThreshold.TabIndex = 9
        Me.LB_HighThreshold.Text = "High set"
        '
        'TXT_HighHysteresis
        '
        Me.TXT_HighHysteresis.Location = New System.Drawing.Point(180, 266)
        Me.TXT_HighHysteresis.MaxLength = 6
        Me.TXT_HighHysteresis.Name = "TXT_HighHysteresis"
        Me.TXT_HighHysteresis.Size = New System.Drawing.Size(48, 20)
        Me.TXT_HighHysteresis.TabIndex = 45
        Me.TXT_HighHysteresis.Text = "0.0"
        Me.TXT_HighHysteresis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_HighThreshold
        '
        Me.TXT_HighThreshold.Location = New System.Drawing.Point(180, 241)
        Me.TXT_HighThreshold.MaxLength = 6
        Me.TXT_HighThreshold.Name = "TXT_HighThreshold"
        Me.TXT_HighThreshold.Size = New System.Drawing.Size(48, 20)
        Me.TXT_HighThreshold.TabIndex = 44
        Me.TXT_HighThreshold.Text = "0.0"
        Me.TXT_HighThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_LowHysteresis
        '
        Me.LB_LowHysteresis.Location = New System.Drawing.Point(20, 218)
        Me.LB_LowHysteresis.Name = "LB_LowHysteresis"
        Me.LB_LowHysteresis.Size = New System.Drawing.Size(105, 13)
        Me.LB_LowHysteresis.TabIndex = 7
        Me.LB_LowHysteresis.Text = "Low hysteresis"
        '
        'LB_LowThreshold
        '
        Me.LB_LowThreshold.Location = New System.Drawing.Point(20, 192)
        Me.LB_LowThreshold.Name = "LB_LowThreshold"
        Me.LB_LowThreshold.Size = New System.Drawing.Size(105, 13)
        Me.LB_LowThreshold.TabIndex = 4
        Me.LB_LowThreshold.Text = "Low set"
        '
        'TXT_LowHysteresis
        '
        Me.TXT_LowHysteresis.Location = New System.Drawing.Point(180, 216)
        Me.TXT_LowHysteresis.MaxLength = 6
        Me.TXT_LowHysteresis.Name = "TXT_LowHysteresis"
        Me.TXT_LowHysteresis.Size = New System.Drawing.Size(48, 20)
        Me.TXT_LowHysteresis.TabIndex = 43
        Me.TXT_LowHysteresis.Text = "0.0"
        Me.TXT_LowHysteresis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_LowThreshold
        '
        Me.TXT_LowThreshold.Location = New System.Drawing.Point(180, 191)
        Me.TXT_LowThreshold.MaxLength = 6
        Me.TXT_LowThreshold.Name = "TXT_LowThreshold"
        Me.TXT_LowThreshold.Size = New System.Drawing.Size(48, 20)
        Me.TXT_LowThreshold.TabIndex = 42
        Me.TXT_LowThreshold.Text = "0.0"
        Me.TXT_LowThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Type
        '
        Me.LB_Type.AutoSize = True
        Me.LB_Type.Location = New System.Drawing.Point(20, 88)
        Me.LB_Type.Name = "LB_Type"
        Me.LB_Type.Size = New System.Drawing.Size(31, 13)
        Me.LB_Type.TabIndex = 3
        Me.LB_Type.Text = "Type"
        '
        'CB_Type
        '
        Me.CB_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Type.FormattingEnabled = True
        Me.CB_Type.Items.AddRange(New Object() {"None", "Low", "High", "Window", "Burnout repeater"})
        Me.CB_Type.Location = New System.Drawing.Point(180, 84)
        Me.CB_Type.Name = "CB_Type"
        Me.CB_Type.Size = New System.Drawing.Size(121, 21)
        Me.CB_Type.TabIndex = 39
        '
        'Alr_ToolTip
        '
        Me.Alr_ToolTip.AutoPopDelay = 5000
        Me.Alr_ToolTip.InitialDelay = 500
        Me.Alr_ToolTip.IsBalloon = True
        Me.Alr_ToolTip.ReshowDelay = 50
        Me.Alr_ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Alr_ToolTip.ToolTipTitle = "Allowed Values"
        '
        'Pnl_Alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Alarm)
        Me.MaximumSize = New System.Drawing.Size(320, 420)
        Me.MinimumSize = New System.Drawing.Size(320, 420)
        Me.Name = "Pnl_Alarm"
        Me.Size = New System.Drawing.Size(320, 420)
        Me.GB_Alarm.ResumeLayout(False)
        Me.GB_Alarm.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents LB_AlrLock As System.Windows.Forms.Label
    Friend WithEvents GB_Alarm As System.Windows.Forms.GroupBox
    Private WithEvents CBox_AlrLock As System.Windows.Forms.CheckBox
    Private WithEvents TXT_DelayON As System.Windows.Forms.TextBox
    Private WithEvents TXT_DelayOFF As System.Windows.Forms.TextBox
    Private WithEvents LB_DelayON As System.Windows.Forms.Label
    Private WithEvents LB_DelayOFF As System.Windows.Forms.Label
    Private WithEvents LB_HighHysteresis As System.Windows.Forms.Label
    Private WithEvents LB_HighThreshold As System.Windows.Forms.Label
    Private WithEvents TXT_HighHysteresis As System.Windows.Forms.TextBox
    Private WithEvents TXT_HighThreshold As System.Windows.Forms.TextBox
    Private WithEvents LB_LowHysteresis As System.Windows.Forms.Label
    Private WithEvents LB_LowThreshold As System.Windows.Forms.Label
    Private WithEvents TXT_LowHysteresis As System.Windows.Forms.TextBox
    Private WithEvents TXT_LowThreshold As System.Windows.Forms.TextBox
    Private WithEvents LB_Type As System.Windows.Forms.Label
    Private WithEvents CB_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Alr_ToolTip As System.Windows.Forms.ToolTip
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents LB_Unit_4 As System.Windows.Forms.Label
    Private WithEvents LB_Unit_3 As System.Windows.Forms.Label
    Private WithEvents LB_Unit_2 As System.Windows.Forms.Label
    Private WithEvents LB_Unit_1 As System.Windows.Forms.Label
    Private WithEvents LBL_InCaseOfFault As System.Windows.Forms.Label
    Private WithEvents CB_InCaseOfFault As System.Windows.Forms.ComboBox

    Private WithEvents LB_Condition As System.Windows.Forms.Label
    Private WithEvents CB_Condition As System.Windows.Forms.ComboBox

End Class
