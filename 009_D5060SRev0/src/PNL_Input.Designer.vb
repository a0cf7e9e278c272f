<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PNL_Input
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
        Me.GB_Input = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RB_INFLT_ON = New System.Windows.Forms.RadioButton()
        Me.RB_INFLT_OFF = New System.Windows.Forms.RadioButton()
        Me.LB_SensorFamily = New System.Windows.Forms.Label()
        Me.CB_IN_FREQ_RANGE = New System.Windows.Forms.ComboBox()
        Me.GB_Input.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.Label1)
        Me.GB_Input.Controls.Add(Me.RB_INFLT_ON)
        Me.GB_Input.Controls.Add(Me.RB_INFLT_OFF)
        Me.GB_Input.Controls.Add(Me.LB_SensorFamily)
        Me.GB_Input.Controls.Add(Me.CB_IN_FREQ_RANGE)
        Me.GB_Input.Location = New System.Drawing.Point(10, 3)
        Me.GB_Input.MaximumSize = New System.Drawing.Size(295, 105)
        Me.GB_Input.MinimumSize = New System.Drawing.Size(295, 105)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(295, 105)
        Me.GB_Input.TabIndex = 1
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Input"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(8, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "Input Fault Enable"
        '
        'RB_INFLT_ON
        '
        Me.RB_INFLT_ON.AutoSize = True
        Me.RB_INFLT_ON.Checked = True
        Me.RB_INFLT_ON.Location = New System.Drawing.Point(183, 65)
        Me.RB_INFLT_ON.Name = "RB_INFLT_ON"
        Me.RB_INFLT_ON.Size = New System.Drawing.Size(41, 17)
        Me.RB_INFLT_ON.TabIndex = 157
        Me.RB_INFLT_ON.TabStop = True
        Me.RB_INFLT_ON.Text = "ON"
        Me.RB_INFLT_ON.UseVisualStyleBackColor = True
        '
        'RB_INFLT_OFF
        '
        Me.RB_INFLT_OFF.AutoSize = True
        Me.RB_INFLT_OFF.Location = New System.Drawing.Point(132, 65)
        Me.RB_INFLT_OFF.Name = "RB_INFLT_OFF"
        Me.RB_INFLT_OFF.Size = New System.Drawing.Size(45, 17)
        Me.RB_INFLT_OFF.TabIndex = 156
        Me.RB_INFLT_OFF.Text = "OFF"
        Me.RB_INFLT_OFF.UseVisualStyleBackColor = True
        '
        'LB_SensorFamily
        '
        Me.LB_SensorFamily.AutoSize = True
        Me.LB_SensorFamily.BackColor = System.Drawing.Color.Transparent
        Me.LB_SensorFamily.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LB_SensorFamily.Location = New System.Drawing.Point(6, 24)
        Me.LB_SensorFamily.Name = "LB_SensorFamily"
        Me.LB_SensorFamily.Size = New System.Drawing.Size(119, 13)
        Me.LB_SensorFamily.TabIndex = 155
        Me.LB_SensorFamily.Text = "Input Frequency Range"
        '
        'CB_IN_FREQ_RANGE
        '
        Me.CB_IN_FREQ_RANGE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IN_FREQ_RANGE.FormattingEnabled = True
        Me.CB_IN_FREQ_RANGE.Items.AddRange(New Object() {"50    Hz", "500  Hz", "5      KHz", "50    KHz"})
        Me.CB_IN_FREQ_RANGE.Location = New System.Drawing.Point(132, 21)
        Me.CB_IN_FREQ_RANGE.Name = "CB_IN_FREQ_RANGE"
        Me.CB_IN_FREQ_RANGE.Size = New System.Drawing.Size(92, 21)
        Me.CB_IN_FREQ_RANGE.TabIndex = 154
        '
        'PNL_Input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Input)
        Me.MaximumSize = New System.Drawing.Size(315, 110)
        Me.MinimumSize = New System.Drawing.Size(315, 110)
        Me.Name = "PNL_Input"
        Me.Size = New System.Drawing.Size(315, 110)
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Input.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GB_Input As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents RB_INFLT_ON As System.Windows.Forms.RadioButton
    Public WithEvents RB_INFLT_OFF As System.Windows.Forms.RadioButton
    Public WithEvents LB_SensorFamily As System.Windows.Forms.Label
    Public WithEvents CB_IN_FREQ_RANGE As System.Windows.Forms.ComboBox

End Class
