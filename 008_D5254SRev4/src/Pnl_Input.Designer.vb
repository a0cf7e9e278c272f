<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Input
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
        Me.GB_Input = New System.Windows.Forms.GroupBox()
        Me.LB_Selected_range = New System.Windows.Forms.Label()
        Me.RB_IN_SQRT = New System.Windows.Forms.RadioButton()
        Me.LB_IN_CONVERSION = New System.Windows.Forms.Label()
        Me.RB_IN_LINEAR = New System.Windows.Forms.RadioButton()
        Me.LB_HighThreshold = New System.Windows.Forms.Label()
        Me.LB_LowThreshold = New System.Windows.Forms.Label()
        Me.TXT_HighThreshold = New System.Windows.Forms.TextBox()
        Me.TXT_LowThreshold = New System.Windows.Forms.TextBox()
        Me.LB_OutOfRange = New System.Windows.Forms.Label()
        Me.CBOX_OutOfRange = New System.Windows.Forms.CheckBox()
        Me.CB_InputType = New System.Windows.Forms.ComboBox()
        Me.LB_Range = New System.Windows.Forms.Label()
        Me.TXT_Tag = New System.Windows.Forms.TextBox()
        Me.LB_Tag = New System.Windows.Forms.Label()
        Me.LB_InputType = New System.Windows.Forms.Label()
        Me.Input_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Input.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.LB_Selected_range)
        Me.GB_Input.Controls.Add(Me.RB_IN_SQRT)
        Me.GB_Input.Controls.Add(Me.LB_IN_CONVERSION)
        Me.GB_Input.Controls.Add(Me.RB_IN_LINEAR)
        Me.GB_Input.Controls.Add(Me.LB_HighThreshold)
        Me.GB_Input.Controls.Add(Me.LB_LowThreshold)
        Me.GB_Input.Controls.Add(Me.TXT_HighThreshold)
        Me.GB_Input.Controls.Add(Me.TXT_LowThreshold)
        Me.GB_Input.Controls.Add(Me.LB_OutOfRange)
        Me.GB_Input.Controls.Add(Me.CBOX_OutOfRange)
        Me.GB_Input.Controls.Add(Me.CB_InputType)
        Me.GB_Input.Controls.Add(Me.LB_Range)
        Me.GB_Input.Controls.Add(Me.TXT_Tag)
        Me.GB_Input.Controls.Add(Me.LB_Tag)
        Me.GB_Input.Controls.Add(Me.LB_InputType)
        Me.GB_Input.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Input.Location = New System.Drawing.Point(0, 0)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(345, 345)
        Me.GB_Input.TabIndex = 3
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Input "
        '
        'LB_Selected_range
        '
        Me.LB_Selected_range.AutoSize = True
        Me.LB_Selected_range.Location = New System.Drawing.Point(105, 75)
        Me.LB_Selected_range.Name = "LB_Selected_range"
        Me.LB_Selected_range.Size = New System.Drawing.Size(16, 13)
        Me.LB_Selected_range.TabIndex = 143
        Me.LB_Selected_range.Text = "---"
        '
        'RB_IN_SQRT
        '
        Me.RB_IN_SQRT.AutoSize = True
        Me.RB_IN_SQRT.Location = New System.Drawing.Point(105, 145)
        Me.RB_IN_SQRT.Name = "RB_IN_SQRT"
        Me.RB_IN_SQRT.Size = New System.Drawing.Size(80, 17)
        Me.RB_IN_SQRT.TabIndex = 142
        Me.RB_IN_SQRT.Text = "Square root"
        Me.RB_IN_SQRT.UseVisualStyleBackColor = True
        '
        'LB_IN_CONVERSION
        '
        Me.LB_IN_CONVERSION.AutoSize = True
        Me.LB_IN_CONVERSION.Location = New System.Drawing.Point(10, 115)
        Me.LB_IN_CONVERSION.Name = "LB_IN_CONVERSION"
        Me.LB_IN_CONVERSION.Size = New System.Drawing.Size(86, 13)
        Me.LB_IN_CONVERSION.TabIndex = 141
        Me.LB_IN_CONVERSION.Text = "Input conversion"
        '
        'RB_IN_LINEAR
        '
        Me.RB_IN_LINEAR.AutoSize = True
        Me.RB_IN_LINEAR.Checked = True
        Me.RB_IN_LINEAR.Location = New System.Drawing.Point(105, 115)
        Me.RB_IN_LINEAR.Name = "RB_IN_LINEAR"
        Me.RB_IN_LINEAR.Size = New System.Drawing.Size(54, 17)
        Me.RB_IN_LINEAR.TabIndex = 140
        Me.RB_IN_LINEAR.TabStop = True
        Me.RB_IN_LINEAR.Text = "Linear"
        Me.RB_IN_LINEAR.UseVisualStyleBackColor = True
        '
        'LB_HighThreshold
        '
        Me.LB_HighThreshold.AutoSize = True
        Me.LB_HighThreshold.Enabled = False
        Me.LB_HighThreshold.Location = New System.Drawing.Point(105, 215)
        Me.LB_HighThreshold.Name = "LB_HighThreshold"
        Me.LB_HighThreshold.Size = New System.Drawing.Size(75, 13)
        Me.LB_HighThreshold.TabIndex = 139
        Me.LB_HighThreshold.Text = "High threshold"
        '
        'LB_LowThreshold
        '
        Me.LB_LowThreshold.AutoSize = True
        Me.LB_LowThreshold.Enabled = False
        Me.LB_LowThreshold.Location = New System.Drawing.Point(105, 190)
        Me.LB_LowThreshold.Name = "LB_LowThreshold"
        Me.LB_LowThreshold.Size = New System.Drawing.Size(73, 13)
        Me.LB_LowThreshold.TabIndex = 138
        Me.LB_LowThreshold.Text = "Low threshold"
        '
        'TXT_HighThreshold
        '
        Me.TXT_HighThreshold.Enabled = False
        Me.TXT_HighThreshold.Location = New System.Drawing.Point(215, 215)
        Me.TXT_HighThreshold.MaxLength = 6
        Me.TXT_HighThreshold.Name = "TXT_HighThreshold"
        Me.TXT_HighThreshold.Size = New System.Drawing.Size(60, 20)
        Me.TXT_HighThreshold.TabIndex = 137
        Me.TXT_HighThreshold.Text = "1"
        '
        'TXT_LowThreshold
        '
        Me.TXT_LowThreshold.Enabled = False
        Me.TXT_LowThreshold.Location = New System.Drawing.Point(215, 185)
        Me.TXT_LowThreshold.MaxLength = 6
        Me.TXT_LowThreshold.Name = "TXT_LowThreshold"
        Me.TXT_LowThreshold.Size = New System.Drawing.Size(60, 20)
        Me.TXT_LowThreshold.TabIndex = 136
        Me.TXT_LowThreshold.Text = "0"
        '
        'LB_OutOfRange
        '
        Me.LB_OutOfRange.AutoSize = True
        Me.LB_OutOfRange.Location = New System.Drawing.Point(10, 170)
        Me.LB_OutOfRange.Name = "LB_OutOfRange"
        Me.LB_OutOfRange.Size = New System.Drawing.Size(66, 13)
        Me.LB_OutOfRange.TabIndex = 135
        Me.LB_OutOfRange.Text = "Out of range"
        '
        'CBOX_OutOfRange
        '
        Me.CBOX_OutOfRange.AutoSize = True
        Me.CBOX_OutOfRange.Checked = True
        Me.CBOX_OutOfRange.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBOX_OutOfRange.Location = New System.Drawing.Point(105, 170)
        Me.CBOX_OutOfRange.Name = "CBOX_OutOfRange"
        Me.CBOX_OutOfRange.Size = New System.Drawing.Size(15, 14)
        Me.CBOX_OutOfRange.TabIndex = 134
        Me.CBOX_OutOfRange.UseVisualStyleBackColor = True
        '
        'CB_InputType
        '
        Me.CB_InputType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_InputType.FormattingEnabled = True
        Me.CB_InputType.Items.AddRange(New Object() {"Current", "Voltage"})
        Me.CB_InputType.Location = New System.Drawing.Point(105, 35)
        Me.CB_InputType.Name = "CB_InputType"
        Me.CB_InputType.Size = New System.Drawing.Size(95, 21)
        Me.CB_InputType.TabIndex = 132
        '
        'LB_Range
        '
        Me.LB_Range.AutoSize = True
        Me.LB_Range.Location = New System.Drawing.Point(10, 75)
        Me.LB_Range.Name = "LB_Range"
        Me.LB_Range.Size = New System.Drawing.Size(39, 13)
        Me.LB_Range.TabIndex = 116
        Me.LB_Range.Text = "Range"
        '
        'TXT_Tag
        '
        Me.TXT_Tag.Location = New System.Drawing.Point(105, 250)
        Me.TXT_Tag.MaxLength = 16
        Me.TXT_Tag.Name = "TXT_Tag"
        Me.TXT_Tag.Size = New System.Drawing.Size(105, 20)
        Me.TXT_Tag.TabIndex = 11
        '
        'LB_Tag
        '
        Me.LB_Tag.AutoSize = True
        Me.LB_Tag.Location = New System.Drawing.Point(10, 253)
        Me.LB_Tag.Name = "LB_Tag"
        Me.LB_Tag.Size = New System.Drawing.Size(26, 13)
        Me.LB_Tag.TabIndex = 109
        Me.LB_Tag.Text = "Tag"
        '
        'LB_InputType
        '
        Me.LB_InputType.AutoSize = True
        Me.LB_InputType.Location = New System.Drawing.Point(10, 35)
        Me.LB_InputType.Name = "LB_InputType"
        Me.LB_InputType.Size = New System.Drawing.Size(54, 13)
        Me.LB_InputType.TabIndex = 3
        Me.LB_InputType.Text = "Input type"
        '
        'Input_ToolTip
        '
        Me.Input_ToolTip.AutoPopDelay = 5000
        Me.Input_ToolTip.InitialDelay = 500
        Me.Input_ToolTip.IsBalloon = True
        Me.Input_ToolTip.ReshowDelay = 50
        Me.Input_ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Input_ToolTip.ToolTipTitle = "Allowed Values"
        '
        'Pnl_Input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Input)
        Me.Name = "Pnl_Input"
        Me.Size = New System.Drawing.Size(345, 345)
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Input.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents LB_Range As System.Windows.Forms.Label
    Private WithEvents TXT_Tag As System.Windows.Forms.TextBox
    Private WithEvents LB_Tag As System.Windows.Forms.Label
    Private WithEvents LB_InputType As System.Windows.Forms.Label
    Private WithEvents CB_InputType As System.Windows.Forms.ComboBox
    Private WithEvents LB_HighThreshold As System.Windows.Forms.Label
    Private WithEvents LB_LowThreshold As System.Windows.Forms.Label
    Private WithEvents TXT_HighThreshold As System.Windows.Forms.TextBox
    Private WithEvents TXT_LowThreshold As System.Windows.Forms.TextBox
    Private WithEvents LB_OutOfRange As System.Windows.Forms.Label
    Private WithEvents CBOX_OutOfRange As System.Windows.Forms.CheckBox
    Private WithEvents GB_Input As System.Windows.Forms.GroupBox
    Friend WithEvents Input_ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RB_IN_SQRT As System.Windows.Forms.RadioButton
    Private WithEvents LB_IN_CONVERSION As System.Windows.Forms.Label
    Friend WithEvents RB_IN_LINEAR As System.Windows.Forms.RadioButton
    Private WithEvents LB_Selected_range As System.Windows.Forms.Label

End Class
