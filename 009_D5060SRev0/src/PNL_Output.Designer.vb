<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PNL_Output
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GB_Output = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CB_Output_Type = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_OUT_URANGE = New System.Windows.Forms.TextBox()
        Me.LB_OutDrive = New System.Windows.Forms.Label()
        Me.LB_UnderRange = New System.Windows.Forms.Label()
        Me.TXT_OUT_ORANGE = New System.Windows.Forms.TextBox()
        Me.CB_OUT_DIVIDER = New System.Windows.Forms.ComboBox()
        Me.LB_OverRange = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_OUT_FLT_VALUE = New System.Windows.Forms.TextBox()
        Me.LBL_UNIT_OUT_DSCALE = New System.Windows.Forms.Label()
        Me.TXT_OUT_DFACTOR = New System.Windows.Forms.TextBox()
        Me.LB_FaultOutputValue = New System.Windows.Forms.Label()
        Me.LBL_UNIT_OUT_USCALE = New System.Windows.Forms.Label()
        Me.LB_DFactor = New System.Windows.Forms.Label()
        Me.LB_Upscale = New System.Windows.Forms.Label()
        Me.LBL_UNIT_OUT_URANGE = New System.Windows.Forms.Label()
        Me.TXT_IN_DSCALE = New System.Windows.Forms.TextBox()
        Me.TXT_OUT_USCALE = New System.Windows.Forms.TextBox()
        Me.LB_Type = New System.Windows.Forms.Label()
        Me.LBL_UNIT_OUT_ORANGE = New System.Windows.Forms.Label()
        Me.TXT_IN_USCALE = New System.Windows.Forms.TextBox()
        Me.LB_Downscale = New System.Windows.Forms.Label()
        Me.TXT_OUT_DSCALE = New System.Windows.Forms.TextBox()
        Me.LBL_UNIT_OUT_FAULT_VALUE = New System.Windows.Forms.Label()
        Me.Output_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.Label3)
        Me.GB_Output.Controls.Add(Me.CB_Output_Type)
        Me.GB_Output.Controls.Add(Me.Label2)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_URANGE)
        Me.GB_Output.Controls.Add(Me.LB_OutDrive)
        Me.GB_Output.Controls.Add(Me.LB_UnderRange)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_ORANGE)
        Me.GB_Output.Controls.Add(Me.CB_OUT_DIVIDER)
        Me.GB_Output.Controls.Add(Me.LB_OverRange)
        Me.GB_Output.Controls.Add(Me.Label6)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_FLT_VALUE)
        Me.GB_Output.Controls.Add(Me.LBL_UNIT_OUT_DSCALE)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_DFACTOR)
        Me.GB_Output.Controls.Add(Me.LB_FaultOutputValue)
        Me.GB_Output.Controls.Add(Me.LBL_UNIT_OUT_USCALE)
        Me.GB_Output.Controls.Add(Me.LB_DFactor)
        Me.GB_Output.Controls.Add(Me.LB_Upscale)
        Me.GB_Output.Controls.Add(Me.LBL_UNIT_OUT_URANGE)
        Me.GB_Output.Controls.Add(Me.TXT_IN_DSCALE)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_USCALE)
        Me.GB_Output.Controls.Add(Me.LB_Type)
        Me.GB_Output.Controls.Add(Me.LBL_UNIT_OUT_ORANGE)
        Me.GB_Output.Controls.Add(Me.TXT_IN_USCALE)
        Me.GB_Output.Controls.Add(Me.LB_Downscale)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_DSCALE)
        Me.GB_Output.Controls.Add(Me.LBL_UNIT_OUT_FAULT_VALUE)
        Me.GB_Output.Location = New System.Drawing.Point(10, 3)
        Me.GB_Output.MaximumSize = New System.Drawing.Size(295, 225)
        Me.GB_Output.MinimumSize = New System.Drawing.Size(295, 225)
        Me.GB_Output.Name = "GB_Output"
        Me.GB_Output.Size = New System.Drawing.Size(295, 225)
        Me.GB_Output.TabIndex = 2
        Me.GB_Output.TabStop = False
        Me.GB_Output.Text = "Outupt"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(257, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 20)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = " [Div]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_Output_Type
        '
        Me.CB_Output_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Output_Type.FormattingEnabled = True
        Me.CB_Output_Type.Items.AddRange(New Object() {"Current Source (4-20 mA)", "Current Sink (4-20 mA)", "Voltage (1-5 Vdc)", "Custom Current Source", "Custom Current Sink", "Custom Voltage"})
        Me.CB_Output_Type.Location = New System.Drawing.Point(114, 19)
        Me.CB_Output_Type.Name = "CB_Output_Type"
        Me.CB_Output_Type.Size = New System.Drawing.Size(160, 21)
        Me.CB_Output_Type.TabIndex = 133
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(257, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 20)
        Me.Label2.TabIndex = 157
        Me.Label2.Text = " [Div]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_URANGE
        '
        Me.TXT_OUT_URANGE.BackColor = System.Drawing.Color.Silver
        Me.TXT_OUT_URANGE.Location = New System.Drawing.Point(114, 118)
        Me.TXT_OUT_URANGE.MaxLength = 8
        Me.TXT_OUT_URANGE.Name = "TXT_OUT_URANGE"
        Me.TXT_OUT_URANGE.ReadOnly = True
        Me.TXT_OUT_URANGE.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OUT_URANGE.TabIndex = 136
        Me.TXT_OUT_URANGE.Text = "3600.0"
        Me.TXT_OUT_URANGE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_OutDrive
        '
        Me.LB_OutDrive.Location = New System.Drawing.Point(3, 48)
        Me.LB_OutDrive.Name = "LB_OutDrive"
        Me.LB_OutDrive.Size = New System.Drawing.Size(93, 20)
        Me.LB_OutDrive.TabIndex = 156
        Me.LB_OutDrive.Text = "Divider"
        '
        'LB_UnderRange
        '
        Me.LB_UnderRange.Location = New System.Drawing.Point(3, 118)
        Me.LB_UnderRange.Name = "LB_UnderRange"
        Me.LB_UnderRange.Size = New System.Drawing.Size(87, 20)
        Me.LB_UnderRange.TabIndex = 143
        Me.LB_UnderRange.Text = "Under range :"
        Me.LB_UnderRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_ORANGE
        '
        Me.TXT_OUT_ORANGE.BackColor = System.Drawing.Color.Silver
        Me.TXT_OUT_ORANGE.Location = New System.Drawing.Point(114, 143)
        Me.TXT_OUT_ORANGE.MaxLength = 8
        Me.TXT_OUT_ORANGE.Name = "TXT_OUT_ORANGE"
        Me.TXT_OUT_ORANGE.ReadOnly = True
        Me.TXT_OUT_ORANGE.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OUT_ORANGE.TabIndex = 137
        Me.TXT_OUT_ORANGE.Text = "20800.0"
        Me.TXT_OUT_ORANGE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_OUT_DIVIDER
        '
        Me.CB_OUT_DIVIDER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OUT_DIVIDER.FormattingEnabled = True
        Me.CB_OUT_DIVIDER.Items.AddRange(New Object() {"1:1", "10:1", "100:1", "1000:1", "100000:1", "1000000:1"})
        Me.CB_OUT_DIVIDER.Location = New System.Drawing.Point(114, 46)
        Me.CB_OUT_DIVIDER.Name = "CB_OUT_DIVIDER"
        Me.CB_OUT_DIVIDER.Size = New System.Drawing.Size(160, 21)
        Me.CB_OUT_DIVIDER.TabIndex = 155
        '
        'LB_OverRange
        '
        Me.LB_OverRange.Location = New System.Drawing.Point(3, 143)
        Me.LB_OverRange.Name = "LB_OverRange"
        Me.LB_OverRange.Size = New System.Drawing.Size(95, 20)
        Me.LB_OverRange.TabIndex = 144
        Me.LB_OverRange.Text = "Over range :"
        Me.LB_OverRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(165, 192)
        Me.Label6.MaximumSize = New System.Drawing.Size(40, 20)
        Me.Label6.MinimumSize = New System.Drawing.Size(40, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.TabIndex = 154
        Me.Label6.Text = " [s]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_FLT_VALUE
        '
        Me.TXT_OUT_FLT_VALUE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_FLT_VALUE.Location = New System.Drawing.Point(114, 168)
        Me.TXT_OUT_FLT_VALUE.MaxLength = 8
        Me.TXT_OUT_FLT_VALUE.Name = "TXT_OUT_FLT_VALUE"
        Me.TXT_OUT_FLT_VALUE.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OUT_FLT_VALUE.TabIndex = 138
        Me.TXT_OUT_FLT_VALUE.Text = "22000.0"
        Me.TXT_OUT_FLT_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_UNIT_OUT_DSCALE
        '
        Me.LBL_UNIT_OUT_DSCALE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UNIT_OUT_DSCALE.Location = New System.Drawing.Point(165, 67)
        Me.LBL_UNIT_OUT_DSCALE.Name = "LBL_UNIT_OUT_DSCALE"
        Me.LBL_UNIT_OUT_DSCALE.Size = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_DSCALE.TabIndex = 145
        Me.LBL_UNIT_OUT_DSCALE.Text = " [µA]"
        Me.LBL_UNIT_OUT_DSCALE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_DFACTOR
        '
        Me.TXT_OUT_DFACTOR.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_DFACTOR.Location = New System.Drawing.Point(114, 193)
        Me.TXT_OUT_DFACTOR.MaxLength = 2
        Me.TXT_OUT_DFACTOR.Name = "TXT_OUT_DFACTOR"
        Me.TXT_OUT_DFACTOR.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OUT_DFACTOR.TabIndex = 153
        Me.TXT_OUT_DFACTOR.Text = "0"
        Me.TXT_OUT_DFACTOR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_FaultOutputValue
        '
        Me.LB_FaultOutputValue.Location = New System.Drawing.Point(3, 168)
        Me.LB_FaultOutputValue.Name = "LB_FaultOutputValue"
        Me.LB_FaultOutputValue.Size = New System.Drawing.Size(108, 20)
        Me.LB_FaultOutputValue.TabIndex = 142
        Me.LB_FaultOutputValue.Text = "Fault output value :"
        Me.LB_FaultOutputValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_UNIT_OUT_USCALE
        '
        Me.LBL_UNIT_OUT_USCALE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UNIT_OUT_USCALE.Location = New System.Drawing.Point(165, 93)
        Me.LBL_UNIT_OUT_USCALE.MaximumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_USCALE.MinimumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_USCALE.Name = "LBL_UNIT_OUT_USCALE"
        Me.LBL_UNIT_OUT_USCALE.Size = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_USCALE.TabIndex = 146
        Me.LBL_UNIT_OUT_USCALE.Text = " [µA]"
        Me.LBL_UNIT_OUT_USCALE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_DFactor
        '
        Me.LB_DFactor.Location = New System.Drawing.Point(3, 193)
        Me.LB_DFactor.Name = "LB_DFactor"
        Me.LB_DFactor.Size = New System.Drawing.Size(87, 20)
        Me.LB_DFactor.TabIndex = 152
        Me.LB_DFactor.Text = "Damping factor :"
        Me.LB_DFactor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_Upscale
        '
        Me.LB_Upscale.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LB_Upscale.Location = New System.Drawing.Point(3, 93)
        Me.LB_Upscale.Name = "LB_Upscale"
        Me.LB_Upscale.Size = New System.Drawing.Size(105, 20)
        Me.LB_Upscale.TabIndex = 140
        Me.LB_Upscale.Text = "Upscale : "
        Me.LB_Upscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_UNIT_OUT_URANGE
        '
        Me.LBL_UNIT_OUT_URANGE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UNIT_OUT_URANGE.Location = New System.Drawing.Point(165, 117)
        Me.LBL_UNIT_OUT_URANGE.MaximumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_URANGE.MinimumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_URANGE.Name = "LBL_UNIT_OUT_URANGE"
        Me.LBL_UNIT_OUT_URANGE.Size = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_URANGE.TabIndex = 147
        Me.LBL_UNIT_OUT_URANGE.Text = " [µA]"
        Me.LBL_UNIT_OUT_URANGE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_DSCALE
        '
        Me.TXT_IN_DSCALE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_DSCALE.Location = New System.Drawing.Point(211, 68)
        Me.TXT_IN_DSCALE.MaxLength = 8
        Me.TXT_IN_DSCALE.Name = "TXT_IN_DSCALE"
        Me.TXT_IN_DSCALE.Size = New System.Drawing.Size(48, 20)
        Me.TXT_IN_DSCALE.TabIndex = 150
        Me.TXT_IN_DSCALE.Text = "0.0"
        Me.TXT_IN_DSCALE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT_USCALE
        '
        Me.TXT_OUT_USCALE.BackColor = System.Drawing.Color.Silver
        Me.TXT_OUT_USCALE.Location = New System.Drawing.Point(114, 93)
        Me.TXT_OUT_USCALE.MaxLength = 8
        Me.TXT_OUT_USCALE.Name = "TXT_OUT_USCALE"
        Me.TXT_OUT_USCALE.ReadOnly = True
        Me.TXT_OUT_USCALE.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OUT_USCALE.TabIndex = 135
        Me.TXT_OUT_USCALE.Text = "20000.0"
        Me.TXT_OUT_USCALE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Type
        '
        Me.LB_Type.Location = New System.Drawing.Point(3, 20)
        Me.LB_Type.Name = "LB_Type"
        Me.LB_Type.Size = New System.Drawing.Size(93, 20)
        Me.LB_Type.TabIndex = 139
        Me.LB_Type.Text = "Type"
        '
        'LBL_UNIT_OUT_ORANGE
        '
        Me.LBL_UNIT_OUT_ORANGE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UNIT_OUT_ORANGE.Location = New System.Drawing.Point(165, 142)
        Me.LBL_UNIT_OUT_ORANGE.MaximumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_ORANGE.MinimumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_ORANGE.Name = "LBL_UNIT_OUT_ORANGE"
        Me.LBL_UNIT_OUT_ORANGE.Size = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_ORANGE.TabIndex = 148
        Me.LBL_UNIT_OUT_ORANGE.Text = " [µA]"
        Me.LBL_UNIT_OUT_ORANGE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_USCALE
        '
        Me.TXT_IN_USCALE.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_USCALE.Location = New System.Drawing.Point(211, 94)
        Me.TXT_IN_USCALE.MaxLength = 8
        Me.TXT_IN_USCALE.Name = "TXT_IN_USCALE"
        Me.TXT_IN_USCALE.Size = New System.Drawing.Size(48, 20)
        Me.TXT_IN_USCALE.TabIndex = 151
        Me.TXT_IN_USCALE.Text = "0.0"
        Me.TXT_IN_USCALE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Downscale
        '
        Me.LB_Downscale.Location = New System.Drawing.Point(3, 68)
        Me.LB_Downscale.Name = "LB_Downscale"
        Me.LB_Downscale.Size = New System.Drawing.Size(105, 20)
        Me.LB_Downscale.TabIndex = 141
        Me.LB_Downscale.Text = "Downscale :"
        Me.LB_Downscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_DSCALE
        '
        Me.TXT_OUT_DSCALE.BackColor = System.Drawing.Color.Silver
        Me.TXT_OUT_DSCALE.Location = New System.Drawing.Point(114, 68)
        Me.TXT_OUT_DSCALE.MaxLength = 8
        Me.TXT_OUT_DSCALE.Name = "TXT_OUT_DSCALE"
        Me.TXT_OUT_DSCALE.ReadOnly = True
        Me.TXT_OUT_DSCALE.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OUT_DSCALE.TabIndex = 134
        Me.TXT_OUT_DSCALE.Text = "4000.0"
        Me.TXT_OUT_DSCALE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_UNIT_OUT_FAULT_VALUE
        '
        Me.LBL_UNIT_OUT_FAULT_VALUE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UNIT_OUT_FAULT_VALUE.Location = New System.Drawing.Point(165, 168)
        Me.LBL_UNIT_OUT_FAULT_VALUE.MaximumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_FAULT_VALUE.MinimumSize = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_FAULT_VALUE.Name = "LBL_UNIT_OUT_FAULT_VALUE"
        Me.LBL_UNIT_OUT_FAULT_VALUE.Size = New System.Drawing.Size(40, 20)
        Me.LBL_UNIT_OUT_FAULT_VALUE.TabIndex = 149
        Me.LBL_UNIT_OUT_FAULT_VALUE.Text = " [µA]"
        Me.LBL_UNIT_OUT_FAULT_VALUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'PNL_Output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Output)
        Me.MaximumSize = New System.Drawing.Size(315, 230)
        Me.MinimumSize = New System.Drawing.Size(315, 230)
        Me.Name = "PNL_Output"
        Me.Size = New System.Drawing.Size(315, 230)
        Me.GB_Output.ResumeLayout(False)
        Me.GB_Output.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GB_Output As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CB_Output_Type As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_URANGE As System.Windows.Forms.TextBox
    Public WithEvents LB_OutDrive As System.Windows.Forms.Label
    Public WithEvents LB_UnderRange As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_ORANGE As System.Windows.Forms.TextBox
    Public WithEvents CB_OUT_DIVIDER As System.Windows.Forms.ComboBox
    Public WithEvents LB_OverRange As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_FLT_VALUE As System.Windows.Forms.TextBox
    Public WithEvents LBL_UNIT_OUT_DSCALE As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_DFACTOR As System.Windows.Forms.TextBox
    Public WithEvents LB_FaultOutputValue As System.Windows.Forms.Label
    Public WithEvents LBL_UNIT_OUT_USCALE As System.Windows.Forms.Label
    Public WithEvents LB_DFactor As System.Windows.Forms.Label
    Public WithEvents LB_Upscale As System.Windows.Forms.Label
    Public WithEvents LBL_UNIT_OUT_URANGE As System.Windows.Forms.Label
    Public WithEvents TXT_IN_DSCALE As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT_USCALE As System.Windows.Forms.TextBox
    Public WithEvents LB_Type As System.Windows.Forms.Label
    Public WithEvents LBL_UNIT_OUT_ORANGE As System.Windows.Forms.Label
    Public WithEvents TXT_IN_USCALE As System.Windows.Forms.TextBox
    Public WithEvents LB_Downscale As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_DSCALE As System.Windows.Forms.TextBox
    Public WithEvents LBL_UNIT_OUT_FAULT_VALUE As System.Windows.Forms.Label
    Friend WithEvents Output_ToolTip As System.Windows.Forms.ToolTip
End Class
