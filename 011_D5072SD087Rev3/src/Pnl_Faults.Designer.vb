<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Faults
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
        Me.CBOX_BurnoOut = New System.Windows.Forms.CheckBox
        Me.CBOX_IntFault = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CBOX_BurnoOut
        '
        Me.CBOX_BurnoOut.AutoSize = True
        Me.CBOX_BurnoOut.Location = New System.Drawing.Point(19, 41)
        Me.CBOX_BurnoOut.Name = "CBOX_BurnoOut"
        Me.CBOX_BurnoOut.Size = New System.Drawing.Size(63, 17)
        Me.CBOX_BurnoOut.TabIndex = 0
        Me.CBOX_BurnoOut.Text = "Burnout"
        Me.CBOX_BurnoOut.UseVisualStyleBackColor = True
        '
        'CBOX_IntFault
        '
        Me.CBOX_IntFault.AutoSize = True
        Me.CBOX_IntFault.Location = New System.Drawing.Point(19, 20)
        Me.CBOX_IntFault.Name = "CBOX_IntFault"
        Me.CBOX_IntFault.Size = New System.Drawing.Size(84, 17)
        Me.CBOX_IntFault.TabIndex = 10
        Me.CBOX_IntFault.Text = "Internal fault"
        Me.CBOX_IntFault.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Fault"
        '
        'Pnl_Faults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CBOX_IntFault)
        Me.Controls.Add(Me.CBOX_BurnoOut)
        Me.MaximumSize = New System.Drawing.Size(320, 60)
        Me.MinimumSize = New System.Drawing.Size(320, 60)
        Me.Name = "Pnl_Faults"
        Me.Size = New System.Drawing.Size(320, 60)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBOX_BurnoOut As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_IntFault As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
