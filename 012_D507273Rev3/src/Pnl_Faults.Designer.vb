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
        Me.CBOX_BurnoOut = New System.Windows.Forms.CheckBox()
        Me.CBOX_CJunction = New System.Windows.Forms.CheckBox()
        Me.CBOX_CableRes = New System.Windows.Forms.CheckBox()
        Me.CBOX_InOutOfSpec = New System.Windows.Forms.CheckBox()
        Me.CBOX_OutSaturation = New System.Windows.Forms.CheckBox()
        Me.CBOX_IntFault = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CBOX_BurnoOut
        '
        Me.CBOX_BurnoOut.AutoSize = True
        Me.CBOX_BurnoOut.Location = New System.Drawing.Point(19, 18)
        Me.CBOX_BurnoOut.Name = "CBOX_BurnoOut"
        Me.CBOX_BurnoOut.Size = New System.Drawing.Size(63, 17)
        Me.CBOX_BurnoOut.TabIndex = 0
        Me.CBOX_BurnoOut.Text = "Burnout"
        Me.CBOX_BurnoOut.UseVisualStyleBackColor = True
        '
        'CBOX_CJunction
        '
        Me.CBOX_CJunction.AutoSize = True
        Me.CBOX_CJunction.Location = New System.Drawing.Point(19, 60)
        Me.CBOX_CJunction.Name = "CBOX_CJunction"
        Me.CBOX_CJunction.Size = New System.Drawing.Size(87, 17)
        Me.CBOX_CJunction.TabIndex = 2
        Me.CBOX_CJunction.Text = "Cold junction"
        Me.CBOX_CJunction.UseVisualStyleBackColor = True
        '
        'CBOX_CableRes
        '
        Me.CBOX_CableRes.AutoSize = True
        Me.CBOX_CableRes.Location = New System.Drawing.Point(19, 81)
        Me.CBOX_CableRes.Name = "CBOX_CableRes"
        Me.CBOX_CableRes.Size = New System.Drawing.Size(104, 17)
        Me.CBOX_CableRes.TabIndex = 4
        Me.CBOX_CableRes.Text = "Cable resistance"
        Me.CBOX_CableRes.UseVisualStyleBackColor = True
        '
        'CBOX_InOutOfSpec
        '
        Me.CBOX_InOutOfSpec.AutoSize = True
        Me.CBOX_InOutOfSpec.Location = New System.Drawing.Point(19, 102)
        Me.CBOX_InOutOfSpec.Name = "CBOX_InOutOfSpec"
        Me.CBOX_InOutOfSpec.Size = New System.Drawing.Size(151, 17)
        Me.CBOX_InOutOfSpec.TabIndex = 6
        Me.CBOX_InOutOfSpec.Text = "Sensor out of specification"
        Me.CBOX_InOutOfSpec.UseVisualStyleBackColor = True
        '
        'CBOX_OutSaturation
        '
        Me.CBOX_OutSaturation.AutoSize = True
        Me.CBOX_OutSaturation.Location = New System.Drawing.Point(19, 123)
        Me.CBOX_OutSaturation.Name = "CBOX_OutSaturation"
        Me.CBOX_OutSaturation.Size = New System.Drawing.Size(92, 17)
        Me.CBOX_OutSaturation.TabIndex = 8
        Me.CBOX_OutSaturation.Text = "Out saturation"
        Me.CBOX_OutSaturation.UseVisualStyleBackColor = True
        '
        'CBOX_IntFault
        '
        Me.CBOX_IntFault.AutoSize = True
        Me.CBOX_IntFault.Location = New System.Drawing.Point(19, 39)
        Me.CBOX_IntFault.Name = "CBOX_IntFault"
        Me.CBOX_IntFault.Size = New System.Drawing.Size(84, 17)
        Me.CBOX_IntFault.TabIndex = 10
        Me.CBOX_IntFault.Text = "Internal fault"
        Me.CBOX_IntFault.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 2)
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
        Me.Controls.Add(Me.CBOX_OutSaturation)
        Me.Controls.Add(Me.CBOX_InOutOfSpec)
        Me.Controls.Add(Me.CBOX_CableRes)
        Me.Controls.Add(Me.CBOX_CJunction)
        Me.Controls.Add(Me.CBOX_BurnoOut)
        Me.MaximumSize = New System.Drawing.Size(320, 140)
        Me.MinimumSize = New System.Drawing.Size(320, 140)
        Me.Name = "Pnl_Faults"
        Me.Size = New System.Drawing.Size(320, 140)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBOX_BurnoOut As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_CJunction As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_CableRes As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_InOutOfSpec As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_OutSaturation As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_IntFault As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
