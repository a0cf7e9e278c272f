<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_5240T
    Inherits CommonDll.AsciiPanel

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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Configuration = New System.Windows.Forms.TabPage()
        Me.LB_Modbus = New System.Windows.Forms.Label()
        Me.Tab_Test = New System.Windows.Forms.TabPage()
        Me.T_instructions = New System.Windows.Forms.TextBox()
        Me.B_instructions_back = New System.Windows.Forms.Button()
        Me.B_instructions = New System.Windows.Forms.Button()
        Me.B_Stop = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Configuration.SuspendLayout()
        Me.Tab_Test.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Configuration)
        Me.TabControl1.Controls.Add(Me.Tab_Test)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(780, 510)
        Me.TabControl1.TabIndex = 0
        '
        'Tab_Configuration
        '
        Me.Tab_Configuration.Controls.Add(Me.LB_Modbus)
        Me.Tab_Configuration.Name = "Tab_Configuration"
        Me.Tab_Configuration.Text = "Configuration"
        '
        'LB_Modbus
        '
        Me.LB_Modbus.AutoSize = True
        Me.LB_Modbus.Location = New System.Drawing.Point(20, 20)
        Me.LB_Modbus.Name = "LB_Modbus"
        '
        'Tab_Test
        '
        Me.Tab_Test.Controls.Add(Me.T_instructions)
        Me.Tab_Test.Controls.Add(Me.B_instructions_back)
        Me.Tab_Test.Controls.Add(Me.B_instructions)
        Me.Tab_Test.Controls.Add(Me.B_Stop)
        Me.Tab_Test.Name = "Tab_Test"
        Me.Tab_Test.Text = "Test"
        '
        'T_instructions
        '
        Me.T_instructions.Location = New System.Drawing.Point(20, 20)
        Me.T_instructions.Multiline = True
        Me.T_instructions.Name = "T_instructions"
        Me.T_instructions.ReadOnly = True
        Me.T_instructions.Size = New System.Drawing.Size(600, 150)
        Me.T_instructions.TabIndex = 0
        '
        'B_instructions_back
        '
        Me.B_instructions_back.Location = New System.Drawing.Point(20, 185)
        Me.B_instructions_back.Name = "B_instructions_back"
        Me.B_instructions_back.Size = New System.Drawing.Size(75, 23)
        Me.B_instructions_back.TabIndex = 1
        Me.B_instructions_back.Text = "Prev"
        '
        'B_instructions
        '
        Me.B_instructions.Location = New System.Drawing.Point(110, 185)
        Me.B_instructions.Name = "B_instructions"
        Me.B_instructions.Size = New System.Drawing.Size(75, 23)
        Me.B_instructions.TabIndex = 2
        Me.B_instructions.Text = "Next"
        '
        'B_Stop
        '
        Me.B_Stop.Location = New System.Drawing.Point(200, 185)
        Me.B_Stop.Name = "B_Stop"
        Me.B_Stop.Size = New System.Drawing.Size(75, 23)
        Me.B_Stop.TabIndex = 3
        Me.B_Stop.Text = "Stop"
        '
        'Pnl_5240T
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Pnl_5240T"
        Me.Size = New System.Drawing.Size(780, 510)
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Configuration.ResumeLayout(False)
        Me.Tab_Configuration.PerformLayout()
        Me.Tab_Test.ResumeLayout(False)
        Me.Tab_Test.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents LB_Modbus As System.Windows.Forms.Label
    Friend WithEvents Tab_Test As System.Windows.Forms.TabPage
    Friend WithEvents T_instructions As System.Windows.Forms.TextBox
    Friend WithEvents B_instructions_back As System.Windows.Forms.Button
    Friend WithEvents B_instructions As System.Windows.Forms.Button
    Friend WithEvents B_Stop As System.Windows.Forms.Button

End Class
