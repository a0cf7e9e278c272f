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
        Me.components = New System.ComponentModel.Container
        Me.GB_Input = New System.Windows.Forms.GroupBox
        Me.LB_OffsetUnit = New System.Windows.Forms.Label
        Me.TXT_CABLE_RESISTANCE = New System.Windows.Forms.TextBox
        Me.LB_Offest = New System.Windows.Forms.Label
        Me.TXT_MULTIPLIER = New System.Windows.Forms.TextBox
        Me.LB_Multiplier = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CB_SensorType = New System.Windows.Forms.ComboBox
        Me.LB_Burnout = New System.Windows.Forms.Label
        Me.CB_BURNOUT = New System.Windows.Forms.ComboBox
        Me.LB_SensorConnection = New System.Windows.Forms.Label
        Me.TXT_Tag = New System.Windows.Forms.TextBox
        Me.LB_Tag = New System.Windows.Forms.Label
        Me.CB_SensorConnection = New System.Windows.Forms.ComboBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Input.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.LB_OffsetUnit)
        Me.GB_Input.Controls.Add(Me.TXT_CABLE_RESISTANCE)
        Me.GB_Input.Controls.Add(Me.LB_Offest)
        Me.GB_Input.Controls.Add(Me.TXT_MULTIPLIER)
        Me.GB_Input.Controls.Add(Me.LB_Multiplier)
        Me.GB_Input.Controls.Add(Me.Label1)
        Me.GB_Input.Controls.Add(Me.CB_SensorType)
        Me.GB_Input.Controls.Add(Me.LB_Burnout)
        Me.GB_Input.Controls.Add(Me.CB_BURNOUT)
        Me.GB_Input.Controls.Add(Me.LB_SensorConnection)
        Me.GB_Input.Controls.Add(Me.TXT_Tag)
        Me.GB_Input.Controls.Add(Me.LB_Tag)
        Me.GB_Input.Controls.Add(Me.CB_SensorConnection)
        Me.GB_Input.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Input.Location = New System.Drawing.Point(0, 0)
        Me.GB_Input.MaximumSize = New System.Drawing.Size(325, 160)
        Me.GB_Input.MinimumSize = New System.Drawing.Size(325, 160)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(325, 160)
        Me.GB_Input.TabIndex = 3
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Input"
        '
        'LB_OffsetUnit
        '
        Me.LB_OffsetUnit.AutoSize = True
        Me.LB_OffsetUnit.BackColor = System.Drawing.Color.Transparent
        Me.LB_OffsetUnit.Location = New System.Drawing.Point(136, 109)
        Me.LB_OffsetUnit.Name = "LB_OffsetUnit"
        Me.LB_OffsetUnit.Size = New System.Drawing.Size(21, 13)
        Me.LB_OffsetUnit.TabIndex = 138
        Me.LB_OffsetUnit.Text = "[Ω]"
        Me.LB_OffsetUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CABLE_RESISTANCE
        '
        Me.TXT_CABLE_RESISTANCE.Enabled = False
        Me.TXT_CABLE_RESISTANCE.Location = New System.Drawing.Point(163, 108)
        Me.TXT_CABLE_RESISTANCE.Name = "TXT_CABLE_RESISTANCE"
        Me.TXT_CABLE_RESISTANCE.Size = New System.Drawing.Size(121, 20)
        Me.TXT_CABLE_RESISTANCE.TabIndex = 136
        Me.TXT_CABLE_RESISTANCE.Text = "0"
        Me.TXT_CABLE_RESISTANCE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Offest
        '
        Me.LB_Offest.AutoSize = True
        Me.LB_Offest.BackColor = System.Drawing.Color.Transparent
        Me.LB_Offest.Location = New System.Drawing.Point(41, 109)
        Me.LB_Offest.Name = "LB_Offest"
        Me.LB_Offest.Size = New System.Drawing.Size(85, 13)
        Me.LB_Offest.TabIndex = 137
        Me.LB_Offest.Text = "Cable resistance"
        '
        'TXT_MULTIPLIER
        '
        Me.TXT_MULTIPLIER.Location = New System.Drawing.Point(163, 84)
        Me.TXT_MULTIPLIER.Name = "TXT_MULTIPLIER"
        Me.TXT_MULTIPLIER.Size = New System.Drawing.Size(121, 20)
        Me.TXT_MULTIPLIER.TabIndex = 134
        Me.TXT_MULTIPLIER.Text = "1"
        Me.TXT_MULTIPLIER.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Multiplier
        '
        Me.LB_Multiplier.AutoSize = True
        Me.LB_Multiplier.BackColor = System.Drawing.Color.Transparent
        Me.LB_Multiplier.Location = New System.Drawing.Point(41, 85)
        Me.LB_Multiplier.Name = "LB_Multiplier"
        Me.LB_Multiplier.Size = New System.Drawing.Size(48, 13)
        Me.LB_Multiplier.TabIndex = 135
        Me.LB_Multiplier.Text = "Multiplier"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(41, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "In\Out function"
        '
        'CB_SensorType
        '
        Me.CB_SensorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SensorType.FormattingEnabled = True
        Me.CB_SensorType.Items.AddRange(New Object() {"Linear standard", "Linear extended", "Custom"})
        Me.CB_SensorType.Location = New System.Drawing.Point(163, 34)
        Me.CB_SensorType.Name = "CB_SensorType"
        Me.CB_SensorType.Size = New System.Drawing.Size(121, 21)
        Me.CB_SensorType.TabIndex = 132
        '
        'LB_Burnout
        '
        Me.LB_Burnout.AutoSize = True
        Me.LB_Burnout.BackColor = System.Drawing.Color.Transparent
        Me.LB_Burnout.Location = New System.Drawing.Point(41, 61)
        Me.LB_Burnout.Name = "LB_Burnout"
        Me.LB_Burnout.Size = New System.Drawing.Size(44, 13)
        Me.LB_Burnout.TabIndex = 131
        Me.LB_Burnout.Text = "Burnout"
        '
        'CB_BURNOUT
        '
        Me.CB_BURNOUT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_BURNOUT.FormattingEnabled = True
        Me.CB_BURNOUT.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.CB_BURNOUT.Location = New System.Drawing.Point(163, 59)
        Me.CB_BURNOUT.Name = "CB_BURNOUT"
        Me.CB_BURNOUT.Size = New System.Drawing.Size(121, 21)
        Me.CB_BURNOUT.TabIndex = 130
        '
        'LB_SensorConnection
        '
        Me.LB_SensorConnection.AutoSize = True
        Me.LB_SensorConnection.BackColor = System.Drawing.Color.Transparent
        Me.LB_SensorConnection.Location = New System.Drawing.Point(41, 13)
        Me.LB_SensorConnection.Name = "LB_SensorConnection"
        Me.LB_SensorConnection.Size = New System.Drawing.Size(96, 13)
        Me.LB_SensorConnection.TabIndex = 115
        Me.LB_SensorConnection.Text = "Sensor connection"
        '
        'TXT_Tag
        '
        Me.TXT_Tag.Location = New System.Drawing.Point(163, 132)
        Me.TXT_Tag.MaxLength = 16
        Me.TXT_Tag.Name = "TXT_Tag"
        Me.TXT_Tag.Size = New System.Drawing.Size(121, 20)
        Me.TXT_Tag.TabIndex = 11
        Me.TXT_Tag.Text = "Channel1"
        '
        'LB_Tag
        '
        Me.LB_Tag.AutoSize = True
        Me.LB_Tag.BackColor = System.Drawing.Color.Transparent
        Me.LB_Tag.Location = New System.Drawing.Point(41, 133)
        Me.LB_Tag.Name = "LB_Tag"
        Me.LB_Tag.Size = New System.Drawing.Size(26, 13)
        Me.LB_Tag.TabIndex = 109
        Me.LB_Tag.Text = "Tag"
        '
        'CB_SensorConnection
        '
        Me.CB_SensorConnection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SensorConnection.FormattingEnabled = True
        Me.CB_SensorConnection.Items.AddRange(New Object() {"value"})
        Me.CB_SensorConnection.Location = New System.Drawing.Point(163, 9)
        Me.CB_SensorConnection.Name = "CB_SensorConnection"
        Me.CB_SensorConnection.Size = New System.Drawing.Size(121, 21)
        Me.CB_SensorConnection.TabIndex = 1
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 5000
        Me.ToolTip.BackColor = System.Drawing.Color.White
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 20
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Pnl_Input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Input)
        Me.MaximumSize = New System.Drawing.Size(325, 160)
        Me.MinimumSize = New System.Drawing.Size(325, 160)
        Me.Name = "Pnl_Input"
        Me.Size = New System.Drawing.Size(325, 160)
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Input.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Input As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_Tag As System.Windows.Forms.TextBox
    Friend WithEvents LB_Tag As System.Windows.Forms.Label
    Friend WithEvents CB_SensorConnection As System.Windows.Forms.ComboBox
    Friend WithEvents LB_SensorConnection As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LB_Burnout As System.Windows.Forms.Label
    Friend WithEvents CB_BURNOUT As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_SensorType As System.Windows.Forms.ComboBox
    Friend WithEvents TXT_MULTIPLIER As System.Windows.Forms.TextBox
    Friend WithEvents LB_Multiplier As System.Windows.Forms.Label
    Friend WithEvents LB_OffsetUnit As System.Windows.Forms.Label
    Friend WithEvents TXT_CABLE_RESISTANCE As System.Windows.Forms.TextBox
    Friend WithEvents LB_Offest As System.Windows.Forms.Label

End Class
