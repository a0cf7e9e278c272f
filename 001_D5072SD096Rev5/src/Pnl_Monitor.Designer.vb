<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Monitor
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
        Me.GB_CH2_MONITOR = New System.Windows.Forms.GroupBox()
        Me.CUM_FLT_IN_OPN_2 = New D5072SD_096_Rev5.CustomCBox()
        Me.GB_CH2_VALUES = New System.Windows.Forms.GroupBox()
        Me.TXT__VIRTUAL_OUT2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_Head2_Value = New System.Windows.Forms.Label()
        Me.TXT_IN2_MEAS_VALUE = New System.Windows.Forms.TextBox()
        Me.LBL_Head2_MeasValue = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GB_CH1_MONITOR = New System.Windows.Forms.GroupBox()
        Me.CUM_FLT_IN_OPN_1 = New D5072SD_096_Rev5.CustomCBox()
        Me.GB_CH1_VALUES = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT__VIRTUAL_OUT1 = New System.Windows.Forms.TextBox()
        Me.TXT_IN1_MEAS_VALUE = New System.Windows.Forms.TextBox()
        Me.LBL_Head1_Value = New System.Windows.Forms.Label()
        Me.LBL_Head1_MeasValue = New System.Windows.Forms.Label()
        Me.LBL_CH1_Faults = New System.Windows.Forms.Label()
        Me.GB_CUMULATIVE_FAULTS = New System.Windows.Forms.GroupBox()
        Me.CUM_FLT_CFG = New D5072SD_096_Rev5.CustomCBox()
        Me.CUM_FLT_INT = New D5072SD_096_Rev5.CustomCBox()
        Me.GB_CH2_MONITOR.SuspendLayout()
        Me.GB_CH2_VALUES.SuspendLayout()
        Me.GB_CH1_MONITOR.SuspendLayout()
        Me.GB_CH1_VALUES.SuspendLayout()
        Me.GB_CUMULATIVE_FAULTS.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_CH2_MONITOR
        '
        Me.GB_CH2_MONITOR.Controls.Add(Me.CUM_FLT_IN_OPN_2)
        Me.GB_CH2_MONITOR.Controls.Add(Me.GB_CH2_VALUES)
        Me.GB_CH2_MONITOR.Controls.Add(Me.Label13)
        Me.GB_CH2_MONITOR.Location = New System.Drawing.Point(391, 4)
        Me.GB_CH2_MONITOR.Name = "GB_CH2_MONITOR"
        Me.GB_CH2_MONITOR.Size = New System.Drawing.Size(310, 132)
        Me.GB_CH2_MONITOR.TabIndex = 119
        Me.GB_CH2_MONITOR.TabStop = False
        Me.GB_CH2_MONITOR.Text = "Channel 2"
        '
        'CUM_FLT_IN_OPN_2
        '
        Me.CUM_FLT_IN_OPN_2._Stauts = D5072SD_096_Rev5.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_OPN_2._Text = "Open / burnout"
        Me.CUM_FLT_IN_OPN_2.Location = New System.Drawing.Point(8, 100)
        Me.CUM_FLT_IN_OPN_2.Name = "CUM_FLT_IN_OPN_2"
        Me.CUM_FLT_IN_OPN_2.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_OPN_2.TabIndex = 120
        '
        'GB_CH2_VALUES
        '
        Me.GB_CH2_VALUES.Controls.Add(Me.TXT__VIRTUAL_OUT2)
        Me.GB_CH2_VALUES.Controls.Add(Me.Label5)
        Me.GB_CH2_VALUES.Controls.Add(Me.LBL_Head2_Value)
        Me.GB_CH2_VALUES.Controls.Add(Me.TXT_IN2_MEAS_VALUE)
        Me.GB_CH2_VALUES.Controls.Add(Me.LBL_Head2_MeasValue)
        Me.GB_CH2_VALUES.Controls.Add(Me.Label4)
        Me.GB_CH2_VALUES.Location = New System.Drawing.Point(8, 16)
        Me.GB_CH2_VALUES.MaximumSize = New System.Drawing.Size(295, 65)
        Me.GB_CH2_VALUES.MinimumSize = New System.Drawing.Size(295, 65)
        Me.GB_CH2_VALUES.Name = "GB_CH2_VALUES"
        Me.GB_CH2_VALUES.Size = New System.Drawing.Size(295, 65)
        Me.GB_CH2_VALUES.TabIndex = 118
        Me.GB_CH2_VALUES.TabStop = False
        Me.GB_CH2_VALUES.Text = "Field values"
        '
        'TXT__VIRTUAL_OUT2
        '
        Me.TXT__VIRTUAL_OUT2.BackColor = System.Drawing.SystemColors.Control
        Me.TXT__VIRTUAL_OUT2.Enabled = False
        Me.TXT__VIRTUAL_OUT2.Location = New System.Drawing.Point(6, 36)
        Me.TXT__VIRTUAL_OUT2.Name = "TXT__VIRTUAL_OUT2"
        Me.TXT__VIRTUAL_OUT2.ReadOnly = True
        Me.TXT__VIRTUAL_OUT2.Size = New System.Drawing.Size(85, 20)
        Me.TXT__VIRTUAL_OUT2.TabIndex = 66
        Me.TXT__VIRTUAL_OUT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(97, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 20)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Theoretical output"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Head2_Value
        '
        Me.LBL_Head2_Value.AutoSize = True
        Me.LBL_Head2_Value.Location = New System.Drawing.Point(258, 16)
        Me.LBL_Head2_Value.Name = "LBL_Head2_Value"
        Me.LBL_Head2_Value.Size = New System.Drawing.Size(28, 13)
        Me.LBL_Head2_Value.TabIndex = 117
        Me.LBL_Head2_Value.Text = "[mV]"
        '
        'TXT_IN2_MEAS_VALUE
        '
        Me.TXT_IN2_MEAS_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_MEAS_VALUE.Enabled = False
        Me.TXT_IN2_MEAS_VALUE.Location = New System.Drawing.Point(6, 14)
        Me.TXT_IN2_MEAS_VALUE.Name = "TXT_IN2_MEAS_VALUE"
        Me.TXT_IN2_MEAS_VALUE.ReadOnly = True
        Me.TXT_IN2_MEAS_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN2_MEAS_VALUE.TabIndex = 68
        Me.TXT_IN2_MEAS_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head2_MeasValue
        '
        Me.LBL_Head2_MeasValue.Location = New System.Drawing.Point(97, 16)
        Me.LBL_Head2_MeasValue.Name = "LBL_Head2_MeasValue"
        Me.LBL_Head2_MeasValue.Size = New System.Drawing.Size(136, 20)
        Me.LBL_Head2_MeasValue.TabIndex = 67
        Me.LBL_Head2_MeasValue.Text = "Head 2 measured value"
        Me.LBL_Head2_MeasValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(258, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 116
        Me.Label4.Text = "[mV]"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "Faults"
        '
        'GB_CH1_MONITOR
        '
        Me.GB_CH1_MONITOR.Controls.Add(Me.CUM_FLT_IN_OPN_1)
        Me.GB_CH1_MONITOR.Controls.Add(Me.GB_CH1_VALUES)
        Me.GB_CH1_MONITOR.Controls.Add(Me.LBL_CH1_Faults)
        Me.GB_CH1_MONITOR.Location = New System.Drawing.Point(74, 4)
        Me.GB_CH1_MONITOR.Name = "GB_CH1_MONITOR"
        Me.GB_CH1_MONITOR.Size = New System.Drawing.Size(310, 132)
        Me.GB_CH1_MONITOR.TabIndex = 118
        Me.GB_CH1_MONITOR.TabStop = False
        Me.GB_CH1_MONITOR.Text = "Channel 1"
        '
        'CUM_FLT_IN_OPN_1
        '
        Me.CUM_FLT_IN_OPN_1._Stauts = D5072SD_096_Rev5.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_OPN_1._Text = "Open / burnout"
        Me.CUM_FLT_IN_OPN_1.Location = New System.Drawing.Point(8, 100)
        Me.CUM_FLT_IN_OPN_1.Name = "CUM_FLT_IN_OPN_1"
        Me.CUM_FLT_IN_OPN_1.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_OPN_1.TabIndex = 119
        '
        'GB_CH1_VALUES
        '
        Me.GB_CH1_VALUES.Controls.Add(Me.Label1)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label2)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT__VIRTUAL_OUT1)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT_IN1_MEAS_VALUE)
        Me.GB_CH1_VALUES.Controls.Add(Me.LBL_Head1_Value)
        Me.GB_CH1_VALUES.Controls.Add(Me.LBL_Head1_MeasValue)
        Me.GB_CH1_VALUES.Location = New System.Drawing.Point(8, 16)
        Me.GB_CH1_VALUES.MaximumSize = New System.Drawing.Size(295, 65)
        Me.GB_CH1_VALUES.MinimumSize = New System.Drawing.Size(295, 65)
        Me.GB_CH1_VALUES.Name = "GB_CH1_VALUES"
        Me.GB_CH1_VALUES.Size = New System.Drawing.Size(295, 65)
        Me.GB_CH1_VALUES.TabIndex = 118
        Me.GB_CH1_VALUES.TabStop = False
        Me.GB_CH1_VALUES.Text = "Field values"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(258, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "[mV]"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(97, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 20)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Theoretical output"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT__VIRTUAL_OUT1
        '
        Me.TXT__VIRTUAL_OUT1.BackColor = System.Drawing.SystemColors.Control
        Me.TXT__VIRTUAL_OUT1.Enabled = False
        Me.TXT__VIRTUAL_OUT1.Location = New System.Drawing.Point(6, 36)
        Me.TXT__VIRTUAL_OUT1.Name = "TXT__VIRTUAL_OUT1"
        Me.TXT__VIRTUAL_OUT1.ReadOnly = True
        Me.TXT__VIRTUAL_OUT1.Size = New System.Drawing.Size(85, 20)
        Me.TXT__VIRTUAL_OUT1.TabIndex = 52
        Me.TXT__VIRTUAL_OUT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN1_MEAS_VALUE
        '
        Me.TXT_IN1_MEAS_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_MEAS_VALUE.Enabled = False
        Me.TXT_IN1_MEAS_VALUE.Location = New System.Drawing.Point(6, 13)
        Me.TXT_IN1_MEAS_VALUE.Name = "TXT_IN1_MEAS_VALUE"
        Me.TXT_IN1_MEAS_VALUE.ReadOnly = True
        Me.TXT_IN1_MEAS_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN1_MEAS_VALUE.TabIndex = 54
        Me.TXT_IN1_MEAS_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head1_Value
        '
        Me.LBL_Head1_Value.AutoSize = True
        Me.LBL_Head1_Value.Location = New System.Drawing.Point(258, 16)
        Me.LBL_Head1_Value.Name = "LBL_Head1_Value"
        Me.LBL_Head1_Value.Size = New System.Drawing.Size(28, 13)
        Me.LBL_Head1_Value.TabIndex = 59
        Me.LBL_Head1_Value.Text = "[mV]"
        '
        'LBL_Head1_MeasValue
        '
        Me.LBL_Head1_MeasValue.Location = New System.Drawing.Point(97, 13)
        Me.LBL_Head1_MeasValue.Name = "LBL_Head1_MeasValue"
        Me.LBL_Head1_MeasValue.Size = New System.Drawing.Size(136, 20)
        Me.LBL_Head1_MeasValue.TabIndex = 53
        Me.LBL_Head1_MeasValue.Text = "Head 1 measured value"
        Me.LBL_Head1_MeasValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_CH1_Faults
        '
        Me.LBL_CH1_Faults.AutoSize = True
        Me.LBL_CH1_Faults.Location = New System.Drawing.Point(8, 84)
        Me.LBL_CH1_Faults.Name = "LBL_CH1_Faults"
        Me.LBL_CH1_Faults.Size = New System.Drawing.Size(35, 13)
        Me.LBL_CH1_Faults.TabIndex = 115
        Me.LBL_CH1_Faults.Text = "Faults"
        '
        'GB_CUMULATIVE_FAULTS
        '
        Me.GB_CUMULATIVE_FAULTS.Controls.Add(Me.CUM_FLT_CFG)
        Me.GB_CUMULATIVE_FAULTS.Controls.Add(Me.CUM_FLT_INT)
        Me.GB_CUMULATIVE_FAULTS.Location = New System.Drawing.Point(74, 142)
        Me.GB_CUMULATIVE_FAULTS.Name = "GB_CUMULATIVE_FAULTS"
        Me.GB_CUMULATIVE_FAULTS.Size = New System.Drawing.Size(311, 69)
        Me.GB_CUMULATIVE_FAULTS.TabIndex = 117
        Me.GB_CUMULATIVE_FAULTS.TabStop = False
        Me.GB_CUMULATIVE_FAULTS.Text = "Cumulative faults"
        '
        'CUM_FLT_CFG
        '
        Me.CUM_FLT_CFG._Stauts = D5072SD_096_Rev5.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_CFG._Text = "Configuration fault"
        Me.CUM_FLT_CFG.Location = New System.Drawing.Point(8, 40)
        Me.CUM_FLT_CFG.Name = "CUM_FLT_CFG"
        Me.CUM_FLT_CFG.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_CFG.TabIndex = 122
        '
        'CUM_FLT_INT
        '
        Me.CUM_FLT_INT._Stauts = D5072SD_096_Rev5.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_INT._Text = "Internal / hardware fault"
        Me.CUM_FLT_INT.Location = New System.Drawing.Point(8, 15)
        Me.CUM_FLT_INT.Name = "CUM_FLT_INT"
        Me.CUM_FLT_INT.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_INT.TabIndex = 121
        '
        'Pnl_Monitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_CH2_MONITOR)
        Me.Controls.Add(Me.GB_CH1_MONITOR)
        Me.Controls.Add(Me.GB_CUMULATIVE_FAULTS)
        Me.MaximumSize = New System.Drawing.Size(777, 484)
        Me.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Name = "Pnl_Monitor"
        Me.Size = New System.Drawing.Size(777, 484)
        Me.GB_CH2_MONITOR.ResumeLayout(False)
        Me.GB_CH2_MONITOR.PerformLayout()
        Me.GB_CH2_VALUES.ResumeLayout(False)
        Me.GB_CH2_VALUES.PerformLayout()
        Me.GB_CH1_MONITOR.ResumeLayout(False)
        Me.GB_CH1_MONITOR.PerformLayout()
        Me.GB_CH1_VALUES.ResumeLayout(False)
        Me.GB_CH1_VALUES.PerformLayout()
        Me.GB_CUMULATIVE_FAULTS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_CH2_MONITOR As System.Windows.Forms.GroupBox
    Friend WithEvents CUM_FLT_IN_OPN_2 As CustomCBox
    Friend WithEvents GB_CH2_VALUES As System.Windows.Forms.GroupBox
    Public WithEvents TXT__VIRTUAL_OUT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LBL_Head2_Value As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_MEAS_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head2_MeasValue As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GB_CH1_MONITOR As System.Windows.Forms.GroupBox
    Friend WithEvents CUM_FLT_IN_OPN_1 As CustomCBox
    Friend WithEvents GB_CH1_VALUES As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TXT__VIRTUAL_OUT1 As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN1_MEAS_VALUE As System.Windows.Forms.TextBox
    Public WithEvents LBL_Head1_Value As System.Windows.Forms.Label
    Friend WithEvents LBL_Head1_MeasValue As System.Windows.Forms.Label
    Friend WithEvents LBL_CH1_Faults As System.Windows.Forms.Label
    Friend WithEvents GB_CUMULATIVE_FAULTS As System.Windows.Forms.GroupBox
    Friend WithEvents CUM_FLT_CFG As CustomCBox
    Friend WithEvents CUM_FLT_INT As CustomCBox

End Class
