<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PNL_TAG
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TXT_Tag = New System.Windows.Forms.TextBox()
        Me.LB_Tag = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TXT_Tag)
        Me.GroupBox1.Controls.Add(Me.LB_Tag)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.MaximumSize = New System.Drawing.Size(295, 50)
        Me.GroupBox1.MinimumSize = New System.Drawing.Size(295, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tag"
        '
        'TXT_Tag
        '
        Me.TXT_Tag.Location = New System.Drawing.Point(114, 15)
        Me.TXT_Tag.MaxLength = 16
        Me.TXT_Tag.Name = "TXT_Tag"
        Me.TXT_Tag.Size = New System.Drawing.Size(121, 20)
        Me.TXT_Tag.TabIndex = 146
        Me.TXT_Tag.Text = "Channel1"
        '
        'LB_Tag
        '
        Me.LB_Tag.AutoSize = True
        Me.LB_Tag.BackColor = System.Drawing.Color.Transparent
        Me.LB_Tag.Location = New System.Drawing.Point(3, 19)
        Me.LB_Tag.Name = "LB_Tag"
        Me.LB_Tag.Size = New System.Drawing.Size(64, 13)
        Me.LB_Tag.TabIndex = 147
        Me.LB_Tag.Text = "Channel tag"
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
        'PNL_TAG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximumSize = New System.Drawing.Size(295, 50)
        Me.MinimumSize = New System.Drawing.Size(295, 50)
        Me.Name = "PNL_TAG"
        Me.Size = New System.Drawing.Size(295, 50)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_Tag As System.Windows.Forms.TextBox
    Friend WithEvents LB_Tag As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
