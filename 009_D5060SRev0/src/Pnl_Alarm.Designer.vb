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
        Me.GB_Alarm = New System.Windows.Forms.GroupBox()
        Me.LB_Condition = New System.Windows.Forms.Label()
        Me.CB_Condition = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBL_InCaseOfFault = New System.Windows.Forms.Label()
        Me.CB_InCaseOfFault = New System.Windows.Forms.ComboBox()
        Me.LB_Unit_4 = New System.Windows.Forms.Label()
        Me.LB_Unit_3 = New System.Windows.Forms.Label()
        Me.LB_Unit_2 = New System.Windows.Forms.Label()
        Me.LB_Unit_1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CB_Type = New System.Windows.Forms.ComboBox()
        Me.Alarm_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Alarm.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Alarm
        '
        Me.GB_Alarm.Controls.Add(Me.LB_Condition)
        Me.GB_Alarm.Controls.Add(Me.CB_Condition)
        Me.GB_Alarm.Controls.Add(Me.Label8)
        Me.GB_Alarm.Controls.Add(Me.LBL_InCaseOfFault)
        Me.GB_Alarm.Controls.Add(Me.CB_InCaseOfFault)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_4)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_3)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_2)
        Me.GB_Alarm.Controls.Add(Me.LB_Unit_1)
        Me.GB_Alarm.Controls.Add(Me.Label4)
        Me.GB_Alarm.Controls.Add(Me.Label5)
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
        Me.GB_Alarm.Controls.Add(Me.Label7)
        Me.GB_Alarm.Controls.Add(Me.CB_Type)
        Me.GB_Alarm.Location = New System.Drawing.Point(2, 10)
        Me.GB_Alarm.MaximumSize = New System.Drawing.Size(356, 340)
        Me.GB_Alarm.MinimumSize = New System.Drawing.Size(356, 340)
        Me.GB_Alarm.Name = "GB_Alarm"
        Me.GB_Alarm.Size = New System.Drawing.Size(356, 340)
        Me.GB_Alarm.TabIndex = 3
        Me.GB_Alarm.TabStop = False
        Me.GB_Alarm.Text = "Alarm"
        '
        'LB_Condition
        '
        Me.LB_Condition.AutoSize = True
        Me.LB_Condition.Location = New System.Drawing.Point(7, 46)
        Me.LB_Condition.Name = "LB_Condition"
        Me.LB_Condition.Size = New System.Drawing.Size(199, 13)
        Me.LB_Condition.TabIndex = 178
        Me.LB_Condition.Text = "Alarm NO Contact position in alarm state:"
        '
        'CB_Condition
        '
        Me.CB_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Condition.FormattingEnabled = True
        Me.CB_Condition.Items.AddRange(New Object() {"Open", "Closed"})
        Me.CB_Condition.Location = New System.Drawing.Point(212, 43)
        Me.CB_Condition.Name = "CB_Condition"
        Me.CB_Condition.Size = New System.Drawing.Size(121, 21)
        Me.CB_Condition.TabIndex = 179
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 290)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(336, 39)
        Me.Label8.TabIndex = 177
        Me.Label8.Text = "Note: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - 1div = 1/50000 FS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " " & _
            "- Output  frequency repeater is not available when the alarm is set.     "
        '
        'LBL_InCaseOfFault
        '
        Me.LBL_InCaseOfFault.AutoSize = True
        Me.LBL_InCaseOfFault.Location = New System.Drawing.Point(7, 71)
        Me.LBL_InCaseOfFault.Name = "LBL_InCaseOfFault"
        Me.LBL_InCaseOfFault.Size = New System.Drawing.Size(123, 13)
        Me.LBL_InCaseOfFault.TabIndex = 175
        Me.LBL_InCaseOfFault.Text = "Alarm fault configuration:"
        '
        'CB_InCaseOfFault
        '
        Me.CB_InCaseOfFault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_InCaseOfFault.FormattingEnabled = True
        Me.CB_InCaseOfFault.Items.AddRange(New Object() {"Ignore", "Lock", "Alarm active", "Alarm inactive"})
        Me.CB_InCaseOfFault.Location = New System.Drawing.Point(212, 69)
        Me.CB_InCaseOfFault.Name = "CB_InCaseOfFault"
        Me.CB_InCaseOfFault.Size = New System.Drawing.Size(121, 21)
        Me.CB_InCaseOfFault.TabIndex = 176
        '
        'LB_Unit_4
        '
        Me.LB_Unit_4.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_4.Location = New System.Drawing.Point(266, 173)
        Me.LB_Unit_4.Name = "LB_Unit_4"
        Me.LB_Unit_4.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_4.TabIndex = 174
        Me.LB_Unit_4.Text = "[Div]"
        '
        'LB_Unit_3
        '
        Me.LB_Unit_3.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_3.Location = New System.Drawing.Point(266, 148)
        Me.LB_Unit_3.Name = "LB_Unit_3"
        Me.LB_Unit_3.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_3.TabIndex = 173
        Me.LB_Unit_3.Text = "[Div]"
        '
        'LB_Unit_2
        '
        Me.LB_Unit_2.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_2.Location = New System.Drawing.Point(266, 123)
        Me.LB_Unit_2.Name = "LB_Unit_2"
        Me.LB_Unit_2.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_2.TabIndex = 172
        Me.LB_Unit_2.Text = "[Div]"
        '
        'LB_Unit_1
        '
        Me.LB_Unit_1.BackColor = System.Drawing.Color.Transparent
        Me.LB_Unit_1.Location = New System.Drawing.Point(266, 98)
        Me.LB_Unit_1.Name = "LB_Unit_1"
        Me.LB_Unit_1.Size = New System.Drawing.Size(30, 13)
        Me.LB_Unit_1.TabIndex = 171
        Me.LB_Unit_1.Text = "[Div]"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(266, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 170
        Me.Label4.Text = "[s]"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(266, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 169
        Me.Label5.Text = "[s]"
        '
        'TXT_DelayON
        '
        Me.TXT_DelayON.Location = New System.Drawing.Point(212, 195)
        Me.TXT_DelayON.MaxLength = 6
        Me.TXT_DelayON.Name = "TXT_DelayON"
        Me.TXT_DelayON.Size = New System.Drawing.Size(48, 20)
        Me.TXT_DelayON.TabIndex = 165
        Me.TXT_DelayON.Text = "0"
        Me.TXT_DelayON.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_DelayOFF
        '
        Me.TXT_DelayOFF.Location = New System.Drawing.Point(212, 220)
        Me.TXT_DelayOFF.MaxLength = 6
        Me.TXT_DelayOFF.Name = "TXT_DelayOFF"
        Me.TXT_DelayOFF.Size = New System.Drawing.Size(48, 20)
        Me.TXT_DelayOFF.TabIndex = 166
        Me.TXT_DelayOFF.Text = "0"
        Me.TXT_DelayOFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_DelayON
        '
        Me.LB_DelayON.Location = New System.Drawing.Point(7, 196)
        Me.LB_DelayON.Name = "LB_DelayON"
        Me.LB_DelayON.Size = New System.Drawing.Size(65, 13)
        Me.LB_DelayON.TabIndex = 159
        Me.LB_DelayON.Text = "On delay [s]"
        '
        'LB_DelayOFF
        '
        Me.LB_DelayOFF.Location = New System.Drawing.Point(7, 221)
        Me.LB_DelayOFF.Name = "LB_DelayOFF"
        Me.LB_DelayOFF.Size = New System.Drawing.Size(65, 13)
        Me.LB_DelayOFF.TabIndex = 158
        Me.LB_DelayOFF.Text = "Off delay [s]"
        '
        'LB_HighHysteresis
        '
        Me.LB_HighHysteresis.Location = New System.Drawing.Point(7, 171)
        Me.LB_HighHysteresis.Name = "LB_HighHysteresis"
        Me.LB_HighHysteresis.Size = New System.Drawing.Size(105, 13)
        Me.LB_HighHysteresis.TabIndex = 157
        Me.LB_HighHysteresis.Text = "High hysteresis"
        '
        'LB_HighThreshold
        '
        Me.LB_HighThreshold.Location = New System.Drawing.Point(7, 146)
        Me.LB_HighThreshold.Name = "LB_HighThreshold"
        Me.LB_HighThreshold.Size = New System.Drawing.Size(94, 13)
        Me.LB_HighThreshold.TabIndex = 156
        Me.LB_HighThreshold.Text = "High set"
        '
        'TXT_HighHysteresis
        '
        Me.TXT_HighHysteresis.Location = New System.Drawing.Point(212, 170)
        Me.TXT_HighHysteresis.MaxLength = 6
        Me.TXT_HighHysteresis.Name = "TXT_HighHysteresis"
        Me.TXT_HighHysteresis.Size = New System.Drawing.Size(48, 20)
        Me.TXT_HighHysteresis.TabIndex = 164
        Me.TXT_HighHysteresis.Text = "0.0"
        Me.TXT_HighHysteresis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_HighThreshold
        '
        Me.TXT_HighThreshold.Location = New System.Drawing.Point(212, 145)
        Me.TXT_HighThreshold.MaxLength = 6
        Me.TXT_HighThreshold.Name = "TXT_HighThreshold"
        Me.TXT_HighThreshold.Size = New System.Drawing.Size(48, 20)
        Me.TXT_HighThreshold.TabIndex = 163
        Me.TXT_HighThreshold.Text = "0.0"
        Me.TXT_HighThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_LowHysteresis
        '
        Me.LB_LowHysteresis.Location = New System.Drawing.Point(7, 121)
        Me.LB_LowHysteresis.Name = "LB_LowHysteresis"
        Me.LB_LowHysteresis.Size = New System.Drawing.Size(105, 13)
        Me.LB_LowHysteresis.TabIndex = 155
        Me.LB_LowHysteresis.Text = "Low hysteresis"
        '
        'LB_LowThreshold
        '
        Me.LB_LowThreshold.Location = New System.Drawing.Point(7, 96)
        Me.LB_LowThreshold.Name = "LB_LowThreshold"
        Me.LB_LowThreshold.Size = New System.Drawing.Size(105, 13)
        Me.LB_LowThreshold.TabIndex = 154
        Me.LB_LowThreshold.Text = "Low set"
        '
        'TXT_LowHysteresis
        '
        Me.TXT_LowHysteresis.Location = New System.Drawing.Point(212, 120)
        Me.TXT_LowHysteresis.MaxLength = 6
        Me.TXT_LowHysteresis.Name = "TXT_LowHysteresis"
        Me.TXT_LowHysteresis.Size = New System.Drawing.Size(48, 20)
        Me.TXT_LowHysteresis.TabIndex = 162
        Me.TXT_LowHysteresis.Text = "0.0"
        Me.TXT_LowHysteresis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_LowThreshold
        '
        Me.TXT_LowThreshold.Location = New System.Drawing.Point(212, 95)
        Me.TXT_LowThreshold.MaxLength = 6
        Me.TXT_LowThreshold.Name = "TXT_LowThreshold"
        Me.TXT_LowThreshold.Size = New System.Drawing.Size(48, 20)
        Me.TXT_LowThreshold.TabIndex = 161
        Me.TXT_LowThreshold.Text = "0.0"
        Me.TXT_LowThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 153
        Me.Label7.Text = "Type"
        '
        'CB_Type
        '
        Me.CB_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Type.FormattingEnabled = True
        Me.CB_Type.Items.AddRange(New Object() {"None", "Low", "High", "Window", "Fault repeater"})
        Me.CB_Type.Location = New System.Drawing.Point(212, 17)
        Me.CB_Type.Name = "CB_Type"
        Me.CB_Type.Size = New System.Drawing.Size(121, 21)
        Me.CB_Type.TabIndex = 160
        '
        'Alarm_ToolTip
        '
        Me.Alarm_ToolTip.AutoPopDelay = 5000
        Me.Alarm_ToolTip.InitialDelay = 500
        Me.Alarm_ToolTip.IsBalloon = True
        Me.Alarm_ToolTip.ReshowDelay = 50
        Me.Alarm_ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Alarm_ToolTip.ToolTipTitle = "Allowed Values"
        '
        'Pnl_Alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Alarm)
        Me.MaximumSize = New System.Drawing.Size(360, 360)
        Me.MinimumSize = New System.Drawing.Size(360, 360)
        Me.Name = "Pnl_Alarm"
        Me.Size = New System.Drawing.Size(360, 360)
        Me.GB_Alarm.ResumeLayout(False)
        Me.GB_Alarm.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GB_Alarm As System.Windows.Forms.GroupBox
    Public WithEvents LB_Condition As System.Windows.Forms.Label
    Public WithEvents CB_Condition As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents LBL_InCaseOfFault As System.Windows.Forms.Label
    Public WithEvents CB_InCaseOfFault As System.Windows.Forms.ComboBox
    Public WithEvents LB_Unit_4 As System.Windows.Forms.Label
    Public WithEvents LB_Unit_3 As System.Windows.Forms.Label
    Public WithEvents LB_Unit_2 As System.Windows.Forms.Label
    Public WithEvents LB_Unit_1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TXT_DelayON As System.Windows.Forms.TextBox
    Public WithEvents TXT_DelayOFF As System.Windows.Forms.TextBox
    Public WithEvents LB_DelayON As System.Windows.Forms.Label
    Public WithEvents LB_DelayOFF As System.Windows.Forms.Label
    Public WithEvents LB_HighHysteresis As System.Windows.Forms.Label
    Public WithEvents LB_HighThreshold As System.Windows.Forms.Label
    Public WithEvents TXT_HighHysteresis As System.Windows.Forms.TextBox
    Public WithEvents TXT_HighThreshold As System.Windows.Forms.TextBox
    Public WithEvents LB_LowHysteresis As System.Windows.Forms.Label
    Public WithEvents LB_LowThreshold As System.Windows.Forms.Label
    Public WithEvents TXT_LowHysteresis As System.Windows.Forms.TextBox
    Public WithEvents TXT_LowThreshold As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents CB_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Alarm_ToolTip As System.Windows.Forms.ToolTip

End Class
