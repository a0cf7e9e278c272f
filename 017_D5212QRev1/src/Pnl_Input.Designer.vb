<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Input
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TXT_Tag = New System.Windows.Forms.TextBox()
        Me.TXT_LowThreshold = New System.Windows.Forms.TextBox()
        Me.TXT_HighThreshold = New System.Windows.Forms.TextBox()
        Me.LB_LowThreshold = New System.Windows.Forms.Label()
        Me.LB_HighThreshold = New System.Windows.Forms.Label()
        Me.GB_Input = New System.Windows.Forms.GroupBox()
        Me.GB_Tag = New System.Windows.Forms.GroupBox()
        Me.GB_Input_range = New System.Windows.Forms.GroupBox()
        Me.LB_OutOfRange = New System.Windows.Forms.Label()
        Me.CBOX_OutOfRange = New System.Windows.Forms.CheckBox()
        Me.Input_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Input.SuspendLayout()
        Me.GB_Tag.SuspendLayout()
        Me.GB_Input_range.SuspendLayout()
        Me.SuspendLayout()
        '
        'TXT_Tag
        '
        Me.TXT_Tag.Location = New System.Drawing.Point(38, 19)
        Me.TXT_Tag.MaxLength = 16
        Me.TXT_Tag.Name = "TXT_Tag"
        Me.TXT_Tag.Size = New System.Drawing.Size(105, 20)
        Me.TXT_Tag.TabIndex = 11
        '
        'TXT_LowThreshold
        '
        Me.TXT_LowThreshold.Enabled = False
        Me.TXT_LowThreshold.Location = New System.Drawing.Point(108, 30)
        Me.TXT_LowThreshold.MaxLength = 6
        Me.TXT_LowThreshold.Name = "TXT_LowThreshold"
        Me.TXT_LowThreshold.Size = New System.Drawing.Size(60, 20)
        Me.TXT_LowThreshold.TabIndex = 136
        Me.TXT_LowThreshold.Text = "0"
        '
        'TXT_HighThreshold
        '
        Me.TXT_HighThreshold.Enabled = False
        Me.TXT_HighThreshold.Location = New System.Drawing.Point(108, 56)
        Me.TXT_HighThreshold.MaxLength = 6
        Me.TXT_HighThreshold.Name = "TXT_HighThreshold"
        Me.TXT_HighThreshold.Size = New System.Drawing.Size(60, 20)
        Me.TXT_HighThreshold.TabIndex = 137
        Me.TXT_HighThreshold.Text = "1"
        '
        'LB_LowThreshold
        '
        Me.LB_LowThreshold.AutoSize = True
        Me.LB_LowThreshold.Enabled = False
        Me.LB_LowThreshold.Location = New System.Drawing.Point(13, 33)
        Me.LB_LowThreshold.Name = "LB_LowThreshold"
        Me.LB_LowThreshold.Size = New System.Drawing.Size(73, 13)
        Me.LB_LowThreshold.TabIndex = 138
        Me.LB_LowThreshold.Text = "Low threshold"
        '
        'LB_HighThreshold
        '
        Me.LB_HighThreshold.AutoSize = True
        Me.LB_HighThreshold.Enabled = False
        Me.LB_HighThreshold.Location = New System.Drawing.Point(13, 63)
        Me.LB_HighThreshold.Name = "LB_HighThreshold"
        Me.LB_HighThreshold.Size = New System.Drawing.Size(75, 13)
        Me.LB_HighThreshold.TabIndex = 139
        Me.LB_HighThreshold.Text = "High threshold"
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.GB_Tag)
        Me.GB_Input.Controls.Add(Me.GB_Input_range)
        Me.GB_Input.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Input.Location = New System.Drawing.Point(0, 0)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(200, 186)
        Me.GB_Input.TabIndex = 4
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Input "
        '
        'GB_Tag
        '
        Me.GB_Tag.Controls.Add(Me.TXT_Tag)
        Me.GB_Tag.Location = New System.Drawing.Point(10, 122)
        Me.GB_Tag.Name = "GB_Tag"
        Me.GB_Tag.Size = New System.Drawing.Size(180, 50)
        Me.GB_Tag.TabIndex = 141
        Me.GB_Tag.TabStop = False
        Me.GB_Tag.Text = "Tag [Channel xx]"
        '
        'GB_Input_range
        '
        Me.GB_Input_range.Controls.Add(Me.LB_OutOfRange)
        Me.GB_Input_range.Controls.Add(Me.CBOX_OutOfRange)
        Me.GB_Input_range.Controls.Add(Me.LB_LowThreshold)
        Me.GB_Input_range.Controls.Add(Me.LB_HighThreshold)
        Me.GB_Input_range.Controls.Add(Me.TXT_LowThreshold)
        Me.GB_Input_range.Controls.Add(Me.TXT_HighThreshold)
        Me.GB_Input_range.Location = New System.Drawing.Point(10, 14)
        Me.GB_Input_range.Name = "GB_Input_range"
        Me.GB_Input_range.Size = New System.Drawing.Size(180, 102)
        Me.GB_Input_range.TabIndex = 140
        Me.GB_Input_range.TabStop = False
        Me.GB_Input_range.Text = "Range [4 ÷ 20 mA]"
        '
        'LB_OutOfRange
        '
        Me.LB_OutOfRange.AutoSize = True
        Me.LB_OutOfRange.Location = New System.Drawing.Point(7, 16)
        Me.LB_OutOfRange.Name = "LB_OutOfRange"
        Me.LB_OutOfRange.Size = New System.Drawing.Size(66, 13)
        Me.LB_OutOfRange.TabIndex = 141
        Me.LB_OutOfRange.Text = "Out of range"
        '
        'CBOX_OutOfRange
        '
        Me.CBOX_OutOfRange.AutoSize = True
        Me.CBOX_OutOfRange.Checked = True
        Me.CBOX_OutOfRange.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBOX_OutOfRange.Location = New System.Drawing.Point(79, 16)
        Me.CBOX_OutOfRange.Name = "CBOX_OutOfRange"
        Me.CBOX_OutOfRange.Size = New System.Drawing.Size(15, 14)
        Me.CBOX_OutOfRange.TabIndex = 140
        Me.CBOX_OutOfRange.UseVisualStyleBackColor = True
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
        Me.Size = New System.Drawing.Size(200, 186)
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Tag.ResumeLayout(False)
        Me.GB_Tag.PerformLayout()
        Me.GB_Input_range.ResumeLayout(False)
        Me.GB_Input_range.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents TXT_Tag As System.Windows.Forms.TextBox
    Private WithEvents TXT_LowThreshold As System.Windows.Forms.TextBox
    Private WithEvents TXT_HighThreshold As System.Windows.Forms.TextBox
    Private WithEvents LB_LowThreshold As System.Windows.Forms.Label
    Private WithEvents LB_HighThreshold As System.Windows.Forms.Label
    Private WithEvents GB_Input As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Tag As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Input_range As System.Windows.Forms.GroupBox
    Private WithEvents LB_OutOfRange As System.Windows.Forms.Label
    Private WithEvents CBOX_OutOfRange As System.Windows.Forms.CheckBox
    Friend WithEvents Input_ToolTip As System.Windows.Forms.ToolTip

End Class
