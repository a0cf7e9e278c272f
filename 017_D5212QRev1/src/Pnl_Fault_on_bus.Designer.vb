<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Fault_on_bus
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
        Me.GB_FaultOnBus = New System.Windows.Forms.GroupBox()
        Me.CBOX_Input4 = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input3 = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input2 = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input1 = New System.Windows.Forms.CheckBox()
        Me.GB_FaultOnBus.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_FaultOnBus
        '
        Me.GB_FaultOnBus.Controls.Add(Me.CBOX_Input4)
        Me.GB_FaultOnBus.Controls.Add(Me.CBOX_Input3)
        Me.GB_FaultOnBus.Controls.Add(Me.CBOX_Input2)
        Me.GB_FaultOnBus.Controls.Add(Me.CBOX_Input1)
        Me.GB_FaultOnBus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_FaultOnBus.Location = New System.Drawing.Point(0, 0)
        Me.GB_FaultOnBus.Name = "GB_FaultOnBus"
        Me.GB_FaultOnBus.Size = New System.Drawing.Size(600, 40)
        Me.GB_FaultOnBus.TabIndex = 0
        Me.GB_FaultOnBus.TabStop = False
        Me.GB_FaultOnBus.Text = "Fault on bus configurator"
        '
        'CBOX_Input4
        '
        Me.CBOX_Input4.AutoSize = True
        Me.CBOX_Input4.Location = New System.Drawing.Point(425, 15)
        Me.CBOX_Input4.Name = "CBOX_Input4"
        Me.CBOX_Input4.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input4.TabIndex = 3
        Me.CBOX_Input4.Text = "Input 4"
        Me.CBOX_Input4.UseVisualStyleBackColor = True
        '
        'CBOX_Input3
        '
        Me.CBOX_Input3.AutoSize = True
        Me.CBOX_Input3.Location = New System.Drawing.Point(322, 15)
        Me.CBOX_Input3.Name = "CBOX_Input3"
        Me.CBOX_Input3.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input3.TabIndex = 2
        Me.CBOX_Input3.Text = "Input 3"
        Me.CBOX_Input3.UseVisualStyleBackColor = True
        '
        'CBOX_Input2
        '
        Me.CBOX_Input2.AutoSize = True
        Me.CBOX_Input2.Location = New System.Drawing.Point(219, 15)
        Me.CBOX_Input2.Name = "CBOX_Input2"
        Me.CBOX_Input2.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input2.TabIndex = 1
        Me.CBOX_Input2.Text = "Input 2"
        Me.CBOX_Input2.UseVisualStyleBackColor = True
        '
        'CBOX_Input1
        '
        Me.CBOX_Input1.AutoSize = True
        Me.CBOX_Input1.Location = New System.Drawing.Point(116, 15)
        Me.CBOX_Input1.Name = "CBOX_Input1"
        Me.CBOX_Input1.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input1.TabIndex = 0
        Me.CBOX_Input1.Text = "Input 1"
        Me.CBOX_Input1.UseVisualStyleBackColor = True
        '
        'Pnl_Fault_on_bus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_FaultOnBus)
        Me.Name = "Pnl_Fault_on_bus"
        Me.Size = New System.Drawing.Size(600, 40)
        Me.GB_FaultOnBus.ResumeLayout(False)
        Me.GB_FaultOnBus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_FaultOnBus As System.Windows.Forms.GroupBox
    Friend WithEvents CBOX_Input3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_Input2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_Input1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBOX_Input4 As System.Windows.Forms.CheckBox

End Class
