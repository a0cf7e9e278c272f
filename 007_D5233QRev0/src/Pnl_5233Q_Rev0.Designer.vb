<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_5233Q_Rev0
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GB_Outputs = New System.Windows.Forms.GroupBox()
        Me.Out1 = New D5233Q_Rev0.OutputCtrl()
        Me.Out2 = New D5233Q_Rev0.OutputCtrl()
        Me.Out3 = New D5233Q_Rev0.OutputCtrl()
        Me.Out4 = New D5233Q_Rev0.OutputCtrl()
        Me.GB_Outputs.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Outputs
        '
        Me.GB_Outputs.Controls.Add(Me.Out1)
        Me.GB_Outputs.Controls.Add(Me.Out2)
        Me.GB_Outputs.Controls.Add(Me.Out3)
        Me.GB_Outputs.Controls.Add(Me.Out4)
        Me.GB_Outputs.Location = New System.Drawing.Point(10, 10)
        Me.GB_Outputs.Name = "GB_Outputs"
        Me.GB_Outputs.Size = New System.Drawing.Size(755, 240)
        Me.GB_Outputs.TabIndex = 0
        Me.GB_Outputs.TabStop = False
        Me.GB_Outputs.Text = "Outputs"
        '
        'Out1
        '
        Me.Out1.Location = New System.Drawing.Point(6, 20)
        Me.Out1.Name = "Out1"
        Me.Out1.Size = New System.Drawing.Size(740, 50)
        Me.Out1.TabIndex = 0
        Me.Out1.Tag = "1"
        '
        'Out2
        '
        Me.Out2.Location = New System.Drawing.Point(6, 75)
        Me.Out2.Name = "Out2"
        Me.Out2.Size = New System.Drawing.Size(740, 50)
        Me.Out2.TabIndex = 1
        Me.Out2.Tag = "2"
        '
        'Out3
        '
        Me.Out3.Location = New System.Drawing.Point(6, 130)
        Me.Out3.Name = "Out3"
        Me.Out3.Size = New System.Drawing.Size(740, 50)
        Me.Out3.TabIndex = 2
        Me.Out3.Tag = "3"
        '
        'Out4
        '
        Me.Out4.Location = New System.Drawing.Point(6, 185)
        Me.Out4.Name = "Out4"
        Me.Out4.Size = New System.Drawing.Size(740, 50)
        Me.Out4.TabIndex = 3
        Me.Out4.Tag = "4"
        '
        'Pnl_5233Q_Rev0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Outputs)
        Me.Name = "Pnl_5233Q_Rev0"
        Me.Size = New System.Drawing.Size(780, 510)
        Me.GB_Outputs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Outputs As System.Windows.Forms.GroupBox
    Friend WithEvents Out1 As D5233Q_Rev0.OutputCtrl
    Friend WithEvents Out2 As D5233Q_Rev0.OutputCtrl
    Friend WithEvents Out3 As D5233Q_Rev0.OutputCtrl
    Friend WithEvents Out4 As D5233Q_Rev0.OutputCtrl

End Class
