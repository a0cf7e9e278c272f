Namespace D5293S_94S_95S_Rev2

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class Pnl_D5293S_94S_95S_rev2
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
            Me.LB_Model = New System.Windows.Forms.Label()
            Me.GB_Advanced = New System.Windows.Forms.GroupBox()
            Me.LB_LoadType = New System.Windows.Forms.Label()
            Me.LB_Polarity = New System.Windows.Forms.Label()
            Me.LB_Impedance = New System.Windows.Forms.Label()
            Me.LB_Hysteresis = New System.Windows.Forms.Label()
            Me.LB_Tag = New System.Windows.Forms.Label()
            Me.TB_Tag = New System.Windows.Forms.TextBox()
            Me.LB_Modbus = New System.Windows.Forms.Label()
            Me.Tab_Debug = New System.Windows.Forms.TabPage()
            Me.LB_Codes = New System.Windows.Forms.Label()
            Me.TabControl1.SuspendLayout()
            Me.Tab_Configuration.SuspendLayout()
            Me.GB_Advanced.SuspendLayout()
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
            Me.Tab_Configuration.Controls.Add(Me.LB_Model)
            Me.Tab_Configuration.Controls.Add(Me.GB_Advanced)
            Me.Tab_Configuration.Controls.Add(Me.LB_Tag)
            Me.Tab_Configuration.Controls.Add(Me.TB_Tag)
            Me.Tab_Configuration.Controls.Add(Me.LB_Modbus)
            Me.Tab_Configuration.Name = "Tab_Configuration"
            Me.Tab_Configuration.Text = "Configuration"
            '
            'LB_Model
            '
            Me.LB_Model.AutoSize = True
            Me.LB_Model.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
            Me.LB_Model.Location = New System.Drawing.Point(20, 15)
            Me.LB_Model.Name = "LB_Model"
            '
            'GB_Advanced
            '
            Me.GB_Advanced.Controls.Add(Me.LB_LoadType)
            Me.GB_Advanced.Controls.Add(Me.LB_Polarity)
            Me.GB_Advanced.Controls.Add(Me.LB_Impedance)
            Me.GB_Advanced.Controls.Add(Me.LB_Hysteresis)
            Me.GB_Advanced.Location = New System.Drawing.Point(20, 50)
            Me.GB_Advanced.Name = "GB_Advanced"
            Me.GB_Advanced.Size = New System.Drawing.Size(350, 120)
            Me.GB_Advanced.TabStop = False
            Me.GB_Advanced.Text = "Advanced options"
            '
            'LB_LoadType
            '
            Me.LB_LoadType.AutoSize = True
            Me.LB_LoadType.Location = New System.Drawing.Point(15, 22)
            Me.LB_LoadType.Name = "LB_LoadType"
            '
            'LB_Polarity
            '
            Me.LB_Polarity.AutoSize = True
            Me.LB_Polarity.Location = New System.Drawing.Point(15, 45)
            Me.LB_Polarity.Name = "LB_Polarity"
            '
            'LB_Impedance
            '
            Me.LB_Impedance.AutoSize = True
            Me.LB_Impedance.Location = New System.Drawing.Point(15, 68)
            Me.LB_Impedance.Name = "LB_Impedance"
            '
            'LB_Hysteresis
            '
            Me.LB_Hysteresis.AutoSize = True
            Me.LB_Hysteresis.Location = New System.Drawing.Point(15, 91)
            Me.LB_Hysteresis.Name = "LB_Hysteresis"
            '
            'LB_Tag
            '
            Me.LB_Tag.AutoSize = True
            Me.LB_Tag.Location = New System.Drawing.Point(20, 188)
            Me.LB_Tag.Name = "LB_Tag"
            Me.LB_Tag.Text = "Tag"
            '
            'TB_Tag
            '
            Me.TB_Tag.Location = New System.Drawing.Point(60, 185)
            Me.TB_Tag.MaxLength = 16
            Me.TB_Tag.Name = "TB_Tag"
            Me.TB_Tag.Size = New System.Drawing.Size(150, 20)
            Me.TB_Tag.TabIndex = 0
            '
            'LB_Modbus
            '
            Me.LB_Modbus.AutoSize = True
            Me.LB_Modbus.Location = New System.Drawing.Point(20, 220)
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
            'Pnl_D5293S_94S_95S_rev2
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.TabControl1)
            Me.Name = "Pnl_D5293S_94S_95S_rev2"
            Me.Size = New System.Drawing.Size(780, 510)
            Me.TabControl1.ResumeLayout(False)
            Me.Tab_Configuration.ResumeLayout(False)
            Me.Tab_Configuration.PerformLayout()
            Me.GB_Advanced.ResumeLayout(False)
            Me.GB_Advanced.PerformLayout()
            Me.Tab_Debug.ResumeLayout(False)
            Me.Tab_Debug.PerformLayout()
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
        Friend WithEvents Tab_Configuration As System.Windows.Forms.TabPage
        Friend WithEvents LB_Model As System.Windows.Forms.Label
        Friend WithEvents GB_Advanced As System.Windows.Forms.GroupBox
        Friend WithEvents LB_LoadType As System.Windows.Forms.Label
        Friend WithEvents LB_Polarity As System.Windows.Forms.Label
        Friend WithEvents LB_Impedance As System.Windows.Forms.Label
        Friend WithEvents LB_Hysteresis As System.Windows.Forms.Label
        Friend WithEvents LB_Tag As System.Windows.Forms.Label
        Friend WithEvents TB_Tag As System.Windows.Forms.TextBox
        Friend WithEvents LB_Modbus As System.Windows.Forms.Label
        Friend WithEvents Tab_Debug As System.Windows.Forms.TabPage
        Friend WithEvents LB_Codes As System.Windows.Forms.Label

    End Class

End Namespace
