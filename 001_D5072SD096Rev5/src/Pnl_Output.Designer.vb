<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Output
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
        Me.GB_Output = New System.Windows.Forms.GroupBox()
        Me.Pnl_Faults = New D5072SD_096_Rev5.Pnl_Faults()
        Me.Output_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.Pnl_Faults)
        Me.GB_Output.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Output.Location = New System.Drawing.Point(0, 0)
        Me.GB_Output.MaximumSize = New System.Drawing.Size(325, 100)
        Me.GB_Output.MinimumSize = New System.Drawing.Size(325, 100)
        Me.GB_Output.Name = "GB_Output"
        Me.GB_Output.Size = New System.Drawing.Size(325, 100)
        Me.GB_Output.TabIndex = 39
        Me.GB_Output.TabStop = False
        Me.GB_Output.Text = "Output"
        '
        'Pnl_Faults
        '
        Me.Pnl_Faults._FaultMask = 0
        Me.Pnl_Faults._OutputFunction = D5072SD_096_Rev5.Pnl_Faults.ChannelEnum.Ch1
        Me.Pnl_Faults._OutputId = Nothing
        Me.Pnl_Faults._Parent = Nothing
        Me.Pnl_Faults.Location = New System.Drawing.Point(4, 19)
        Me.Pnl_Faults.MaximumSize = New System.Drawing.Size(100, 70)
        Me.Pnl_Faults.MinimumSize = New System.Drawing.Size(100, 70)
        Me.Pnl_Faults.Name = "Pnl_Faults"
        Me.Pnl_Faults.Size = New System.Drawing.Size(100, 70)
        Me.Pnl_Faults.TabIndex = 133
        '
        'Output_ToolTip
        '
        Me.Output_ToolTip.AutoPopDelay = 5000
        Me.Output_ToolTip.InitialDelay = 500
        Me.Output_ToolTip.IsBalloon = True
        Me.Output_ToolTip.ReshowDelay = 50
        Me.Output_ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Output_ToolTip.ToolTipTitle = "Allowed Values"
        '
        'Pnl_Output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Output)
        Me.MaximumSize = New System.Drawing.Size(325, 100)
        Me.MinimumSize = New System.Drawing.Size(325, 100)
        Me.Name = "Pnl_Output"
        Me.Size = New System.Drawing.Size(325, 100)
        Me.GB_Output.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Output_ToolTip As System.Windows.Forms.ToolTip
    Public WithEvents GB_Output As System.Windows.Forms.GroupBox
    Friend WithEvents Pnl_Faults As D5072SD_096_Rev5.Pnl_Faults

End Class
