<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PNL_Monitor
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
        Me.GB_CH1_VALUES = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT_TH_OUTPUT_CURR = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT_TH_OUTPUT_FREQ = New System.Windows.Forms.TextBox()
        Me.LBL_Unit = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_SENS_FREQ = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CUSTOM_CBOX__CUM_FLT = New D5060S_Rev0.CustomCBox()
        Me.CUSTOM_CBOX__ALARM = New D5060S_Rev0.CustomCBox()
        Me.CUSTOM_CBOX__SENS_FAULT = New D5060S_Rev0.CustomCBox()
        Me.GB_CH1_VALUES.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_CH1_VALUES
        '
        Me.GB_CH1_VALUES.Controls.Add(Me.Label8)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label3)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT_TH_OUTPUT_CURR)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label4)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label5)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT_TH_OUTPUT_FREQ)
        Me.GB_CH1_VALUES.Controls.Add(Me.LBL_Unit)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label1)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label2)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT_SENS_FREQ)
        Me.GB_CH1_VALUES.Location = New System.Drawing.Point(20, 58)
        Me.GB_CH1_VALUES.MaximumSize = New System.Drawing.Size(320, 100)
        Me.GB_CH1_VALUES.MinimumSize = New System.Drawing.Size(320, 100)
        Me.GB_CH1_VALUES.Name = "GB_CH1_VALUES"
        Me.GB_CH1_VALUES.Size = New System.Drawing.Size(320, 100)
        Me.GB_CH1_VALUES.TabIndex = 119
        Me.GB_CH1_VALUES.TabStop = False
        Me.GB_CH1_VALUES.Text = "Field values"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 178
        Me.Label8.Text = "Note: 1div = 1/50000 FS"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(97, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 20)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = "Theoretical output current value"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_TH_OUTPUT_CURR
        '
        Me.TXT_TH_OUTPUT_CURR.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_TH_OUTPUT_CURR.Enabled = False
        Me.TXT_TH_OUTPUT_CURR.Location = New System.Drawing.Point(6, 38)
        Me.TXT_TH_OUTPUT_CURR.Name = "TXT_TH_OUTPUT_CURR"
        Me.TXT_TH_OUTPUT_CURR.ReadOnly = True
        Me.TXT_TH_OUTPUT_CURR.Size = New System.Drawing.Size(85, 20)
        Me.TXT_TH_OUTPUT_CURR.TabIndex = 117
        Me.TXT_TH_OUTPUT_CURR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(285, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "[Div]"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(97, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 20)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "Theoretical output repeater freq."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_TH_OUTPUT_FREQ
        '
        Me.TXT_TH_OUTPUT_FREQ.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_TH_OUTPUT_FREQ.Enabled = False
        Me.TXT_TH_OUTPUT_FREQ.Location = New System.Drawing.Point(6, 58)
        Me.TXT_TH_OUTPUT_FREQ.Name = "TXT_TH_OUTPUT_FREQ"
        Me.TXT_TH_OUTPUT_FREQ.ReadOnly = True
        Me.TXT_TH_OUTPUT_FREQ.Size = New System.Drawing.Size(85, 20)
        Me.TXT_TH_OUTPUT_FREQ.TabIndex = 115
        Me.TXT_TH_OUTPUT_FREQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Unit
        '
        Me.LBL_Unit.AutoSize = True
        Me.LBL_Unit.Location = New System.Drawing.Point(282, 41)
        Me.LBL_Unit.Name = "LBL_Unit"
        Me.LBL_Unit.Size = New System.Drawing.Size(32, 13)
        Me.LBL_Unit.TabIndex = 118
        Me.LBL_Unit.Text = "[Vdc]"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(285, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "[Div]"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(97, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 20)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Input Sensor Frequency"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_SENS_FREQ
        '
        Me.TXT_SENS_FREQ.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_SENS_FREQ.Enabled = False
        Me.TXT_SENS_FREQ.Location = New System.Drawing.Point(6, 18)
        Me.TXT_SENS_FREQ.Name = "TXT_SENS_FREQ"
        Me.TXT_SENS_FREQ.ReadOnly = True
        Me.TXT_SENS_FREQ.Size = New System.Drawing.Size(85, 20)
        Me.TXT_SENS_FREQ.TabIndex = 52
        Me.TXT_SENS_FREQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CUSTOM_CBOX__CUM_FLT)
        Me.GroupBox1.Controls.Add(Me.CUSTOM_CBOX__ALARM)
        Me.GroupBox1.Controls.Add(Me.CUSTOM_CBOX__SENS_FAULT)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 140)
        Me.GroupBox1.TabIndex = 120
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Alarms and faults status"
        '
        'CUSTOM_CBOX__CUM_FLT
        '
        Me.CUSTOM_CBOX__CUM_FLT._Stauts = D5060S_Rev0.CustomCBox.StatusEnum.Inactive
        Me.CUSTOM_CBOX__CUM_FLT._Text = "Cumulative Fault"
        Me.CUSTOM_CBOX__CUM_FLT.Location = New System.Drawing.Point(9, 91)
        Me.CUSTOM_CBOX__CUM_FLT.MaximumSize = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__CUM_FLT.MinimumSize = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__CUM_FLT.Name = "CUSTOM_CBOX__CUM_FLT"
        Me.CUSTOM_CBOX__CUM_FLT.Size = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__CUM_FLT.TabIndex = 2
        '
        'CUSTOM_CBOX__ALARM
        '
        Me.CUSTOM_CBOX__ALARM._Stauts = D5060S_Rev0.CustomCBox.StatusEnum.Inactive
        Me.CUSTOM_CBOX__ALARM._Text = "Alarm State"
        Me.CUSTOM_CBOX__ALARM.Location = New System.Drawing.Point(9, 60)
        Me.CUSTOM_CBOX__ALARM.MaximumSize = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__ALARM.MinimumSize = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__ALARM.Name = "CUSTOM_CBOX__ALARM"
        Me.CUSTOM_CBOX__ALARM.Size = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__ALARM.TabIndex = 1
        '
        'CUSTOM_CBOX__SENS_FAULT
        '
        Me.CUSTOM_CBOX__SENS_FAULT._Stauts = D5060S_Rev0.CustomCBox.StatusEnum.Inactive
        Me.CUSTOM_CBOX__SENS_FAULT._Text = "Input Sensor Fault"
        Me.CUSTOM_CBOX__SENS_FAULT.Location = New System.Drawing.Point(9, 29)
        Me.CUSTOM_CBOX__SENS_FAULT.MaximumSize = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__SENS_FAULT.MinimumSize = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__SENS_FAULT.Name = "CUSTOM_CBOX__SENS_FAULT"
        Me.CUSTOM_CBOX__SENS_FAULT.Size = New System.Drawing.Size(150, 25)
        Me.CUSTOM_CBOX__SENS_FAULT.TabIndex = 0
        '
        'PNL_Monitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB_CH1_VALUES)
        Me.MaximumSize = New System.Drawing.Size(360, 360)
        Me.MinimumSize = New System.Drawing.Size(360, 360)
        Me.Name = "PNL_Monitor"
        Me.Size = New System.Drawing.Size(360, 360)
        Me.GB_CH1_VALUES.ResumeLayout(False)
        Me.GB_CH1_VALUES.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_CH1_VALUES As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TXT_TH_OUTPUT_CURR As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TXT_TH_OUTPUT_FREQ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TXT_SENS_FREQ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CUSTOM_CBOX__ALARM As D5060S_Rev0.CustomCBox
    Friend WithEvents CUSTOM_CBOX__SENS_FAULT As D5060S_Rev0.CustomCBox
    Friend WithEvents CUSTOM_CBOX__CUM_FLT As D5060S_Rev0.CustomCBox
    Public WithEvents LBL_Unit As System.Windows.Forms.Label

End Class
