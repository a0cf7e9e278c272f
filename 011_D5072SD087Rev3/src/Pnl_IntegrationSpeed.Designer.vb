<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_IntegrationSpeed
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.CB_IntegrationSpeed = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Integration Speed"
        '
        'CB_IntegrationSpeed
        '
        Me.CB_IntegrationSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IntegrationSpeed.FormattingEnabled = True
        Me.CB_IntegrationSpeed.Items.AddRange(New Object() {"Slow", "Fast"})
        Me.CB_IntegrationSpeed.Location = New System.Drawing.Point(99, 5)
        Me.CB_IntegrationSpeed.Name = "CB_IntegrationSpeed"
        Me.CB_IntegrationSpeed.Size = New System.Drawing.Size(60, 21)
        Me.CB_IntegrationSpeed.TabIndex = 86
        '
        'Pnl_IntegrationSpeed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_IntegrationSpeed)
        Me.MaximumSize = New System.Drawing.Size(180, 30)
        Me.MinimumSize = New System.Drawing.Size(180, 30)
        Me.Name = "Pnl_IntegrationSpeed"
        Me.Size = New System.Drawing.Size(180, 30)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_IntegrationSpeed As System.Windows.Forms.ComboBox

End Class
