Namespace D5231_Rev6

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class Pnl_5231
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
            Me.Tab_Debug = New System.Windows.Forms.TabPage()
            Me.LB_Codes = New System.Windows.Forms.Label()
            Me.TabControl1.SuspendLayout()
            Me.Tab_Configuration.SuspendLayout()
            Me.Tab_Debug.SuspendLayout()
            Me.SuspendLayout()
            '
            'TabControl1
            '
            Me.TabControl1.Controls.Add(Me.Tab_Configuration)
            Me.TabControl1.Controls.Add(Me.Tab_Debug)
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
            'Tab_Debug
            '
            Me.Tab_Debug.Controls.Add(Me.LB_Codes)
            Me.Tab_Debug.Name = "Tab_Debug"
            Me.Tab_Debug.Text = "Debug"
            '
            'LB_Codes
            '
            Me.LB_Codes.AutoSize = True
            Me.LB_Codes.Location = New System.Drawing.Point(20, 20)
            Me.LB_Codes.Name = "LB_Codes"
            '
            'Pnl_5231
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.TabControl1)
            Me.Name = "Pnl_5231"
            Me.Size = New System.Drawing.Size(780, 510)
            Me.TabControl1.ResumeLayout(False)
            Me.Tab_Configuration.ResumeLayout(False)
            Me.Tab_Configuration.PerformLayout()
            Me.Tab_Debug.ResumeLayout(False)
            Me.Tab_Debug.PerformLayout()
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
        Friend WithEvents Tab_Configuration As System.Windows.Forms.TabPage
        Friend WithEvents LB_Modbus As System.Windows.Forms.Label
        Friend WithEvents Tab_Debug As System.Windows.Forms.TabPage
        Friend WithEvents LB_Codes As System.Windows.Forms.Label

    End Class

End Namespace
