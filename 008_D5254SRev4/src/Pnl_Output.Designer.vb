<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Output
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GB_Output = New System.Windows.Forms.GroupBox()
        Me.CBOX_OutOfRange = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LB_InputHigh = New System.Windows.Forms.Label()
        Me.LB_InputLow = New System.Windows.Forms.Label()
        Me.TXT_InputLow = New System.Windows.Forms.TextBox()
        Me.TXT_InputHigh = New System.Windows.Forms.TextBox()
        Me.LB_OverRange = New System.Windows.Forms.Label()
        Me.LB_UnderRange = New System.Windows.Forms.Label()
        Me.TXT_UnderRange = New System.Windows.Forms.TextBox()
        Me.TXT_OverRange = New System.Windows.Forms.TextBox()
        Me.LB_inCaseOfFault = New System.Windows.Forms.Label()
        Me.TXT_FaultOutputValue = New System.Windows.Forms.TextBox()
        Me.LB_FaultOutputValue = New System.Windows.Forms.Label()
        Me.LB_Upscale = New System.Windows.Forms.Label()
        Me.TXT_OutputHigh = New System.Windows.Forms.TextBox()
        Me.LB_Downscale = New System.Windows.Forms.Label()
        Me.TXT_OutputLow = New System.Windows.Forms.TextBox()
        Me.LB_Type = New System.Windows.Forms.Label()
        Me.CB_Output_Type = New System.Windows.Forms.ComboBox()
        Me.Output_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.CBOX_OutOfRange)
        Me.GB_Output.Controls.Add(Me.Label30)
        Me.GB_Output.Controls.Add(Me.Label29)
        Me.GB_Output.Controls.Add(Me.LB_InputHigh)
        Me.GB_Output.Controls.Add(Me.LB_InputLow)
        Me.GB_Output.Controls.Add(Me.TXT_InputLow)
        Me.GB_Output.Controls.Add(Me.TXT_InputHigh)
        Me.GB_Output.Controls.Add(Me.LB_OverRange)
        Me.GB_Output.Controls.Add(Me.LB_UnderRange)
        Me.GB_Output.Controls.Add(Me.TXT_UnderRange)
        Me.GB_Output.Controls.Add(Me.TXT_OverRange)
        Me.GB_Output.Controls.Add(Me.LB_inCaseOfFault)
        Me.GB_Output.Controls.Add(Me.TXT_FaultOutputValue)
        Me.GB_Output.Controls.Add(Me.LB_FaultOutputValue)
        Me.GB_Output.Controls.Add(Me.LB_Upscale)
        Me.GB_Output.Controls.Add(Me.TXT_OutputHigh)
        Me.GB_Output.Controls.Add(Me.LB_Downscale)
        Me.GB_Output.Controls.Add(Me.TXT_OutputLow)
        Me.GB_Output.Controls.Add(Me.LB_Type)
        Me.GB_Output.Controls.Add(Me.CB_Output_Type)
        Me.GB_Output.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Output.Location = New System.Drawing.Point(0, 0)
        Me.GB_Output.Name = "GB_Output"
        Me.GB_Output.Size = New System.Drawing.Size(345, 345)
        Me.GB_Output.TabIndex = 38
        Me.GB_Output.TabStop = False
        Me.GB_Output.Text = "Output"
        '
        'CBOX_OutOfRange
        '
        Me.CBOX_OutOfRange.AutoSize = True
        Me.CBOX_OutOfRange.Location = New System.Drawing.Point(141, 200)
        Me.CBOX_OutOfRange.Name = "CBOX_OutOfRange"
        Me.CBOX_OutOfRange.Size = New System.Drawing.Size(85, 17)
        Me.CBOX_OutOfRange.TabIndex = 120
        Me.CBOX_OutOfRange.Text = "Out of range"
        Me.CBOX_OutOfRange.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(193, 93)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(25, 20)
        Me.Label30.TabIndex = 117
        Me.Label30.Text = "←"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(193, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(25, 20)
        Me.Label29.TabIndex = 116
        Me.Label29.Text = "←"
        '
        'LB_InputHigh
        '
        Me.LB_InputHigh.AutoSize = True
        Me.LB_InputHigh.Location = New System.Drawing.Point(288, 95)
        Me.LB_InputHigh.Name = "LB_InputHigh"
        Me.LB_InputHigh.Size = New System.Drawing.Size(18, 13)
        Me.LB_InputHigh.TabIndex = 115
        Me.LB_InputHigh.Text = "IN"
        Me.LB_InputHigh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_InputLow
        '
        Me.LB_InputLow.AutoSize = True
        Me.LB_InputLow.Location = New System.Drawing.Point(288, 70)
        Me.LB_InputLow.Name = "LB_InputLow"
        Me.LB_InputLow.Size = New System.Drawing.Size(18, 13)
        Me.LB_InputLow.TabIndex = 114
        Me.LB_InputLow.Text = "IN"
        Me.LB_InputLow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_InputLow
        '
        Me.TXT_InputLow.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_InputLow.Location = New System.Drawing.Point(222, 67)
        Me.TXT_InputLow.MaxLength = 6
        Me.TXT_InputLow.Name = "TXT_InputLow"
        Me.TXT_InputLow.Size = New System.Drawing.Size(60, 20)
        Me.TXT_InputLow.TabIndex = 112
        Me.TXT_InputLow.Text = "0.0"
        Me.TXT_InputLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_InputHigh
        '
        Me.TXT_InputHigh.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_InputHigh.Location = New System.Drawing.Point(222, 92)
        Me.TXT_InputHigh.MaxLength = 6
        Me.TXT_InputHigh.Name = "TXT_InputHigh"
        Me.TXT_InputHigh.Size = New System.Drawing.Size(60, 20)
        Me.TXT_InputHigh.TabIndex = 113
        Me.TXT_InputHigh.Text = "0.0"
        Me.TXT_InputHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_OverRange
        '
        Me.LB_OverRange.Location = New System.Drawing.Point(16, 147)
        Me.LB_OverRange.Name = "LB_OverRange"
        Me.LB_OverRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_OverRange.TabIndex = 111
        Me.LB_OverRange.Text = "Over range            [µA]"
        Me.LB_OverRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_UnderRange
        '
        Me.LB_UnderRange.Location = New System.Drawing.Point(16, 120)
        Me.LB_UnderRange.Name = "LB_UnderRange"
        Me.LB_UnderRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_UnderRange.TabIndex = 110
        Me.LB_UnderRange.Text = "Under range          [µA]"
        Me.LB_UnderRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_UnderRange
        '
        Me.TXT_UnderRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_UnderRange.Location = New System.Drawing.Point(141, 119)
        Me.TXT_UnderRange.MaxLength = 6
        Me.TXT_UnderRange.Name = "TXT_UnderRange"
        Me.TXT_UnderRange.ReadOnly = True
        Me.TXT_UnderRange.Size = New System.Drawing.Size(50, 20)
        Me.TXT_UnderRange.TabIndex = 27
        Me.TXT_UnderRange.Text = "3600"
        Me.TXT_UnderRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OverRange
        '
        Me.TXT_OverRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_OverRange.Location = New System.Drawing.Point(141, 145)
        Me.TXT_OverRange.MaxLength = 6
        Me.TXT_OverRange.Name = "TXT_OverRange"
        Me.TXT_OverRange.ReadOnly = True
        Me.TXT_OverRange.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OverRange.TabIndex = 28
        Me.TXT_OverRange.Text = "20800"
        Me.TXT_OverRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_inCaseOfFault
        '
        Me.LB_inCaseOfFault.AutoSize = True
        Me.LB_inCaseOfFault.Location = New System.Drawing.Point(16, 201)
        Me.LB_inCaseOfFault.Name = "LB_inCaseOfFault"
        Me.LB_inCaseOfFault.Size = New System.Drawing.Size(85, 13)
        Me.LB_inCaseOfFault.TabIndex = 106
        Me.LB_inCaseOfFault.Text = "Fault in case of :"
        '
        'TXT_FaultOutputValue
        '
        Me.TXT_FaultOutputValue.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_FaultOutputValue.Location = New System.Drawing.Point(141, 171)
        Me.TXT_FaultOutputValue.MaxLength = 5
        Me.TXT_FaultOutputValue.Name = "TXT_FaultOutputValue"
        Me.TXT_FaultOutputValue.Size = New System.Drawing.Size(50, 20)
        Me.TXT_FaultOutputValue.TabIndex = 29
        Me.TXT_FaultOutputValue.Text = "22000"
        Me.TXT_FaultOutputValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_FaultOutputValue
        '
        Me.LB_FaultOutputValue.Location = New System.Drawing.Point(16, 171)
        Me.LB_FaultOutputValue.Name = "LB_FaultOutputValue"
        Me.LB_FaultOutputValue.Size = New System.Drawing.Size(119, 20)
        Me.LB_FaultOutputValue.TabIndex = 104
        Me.LB_FaultOutputValue.Text = "Fault output value [µA]"
        Me.LB_FaultOutputValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_Upscale
        '
        Me.LB_Upscale.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LB_Upscale.Location = New System.Drawing.Point(16, 94)
        Me.LB_Upscale.Name = "LB_Upscale"
        Me.LB_Upscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Upscale.TabIndex = 96
        Me.LB_Upscale.Text = "Upscale      : OUT [µA]"
        Me.LB_Upscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OutputHigh
        '
        Me.TXT_OutputHigh.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputHigh.Location = New System.Drawing.Point(141, 93)
        Me.TXT_OutputHigh.MaxLength = 6
        Me.TXT_OutputHigh.Name = "TXT_OutputHigh"
        Me.TXT_OutputHigh.ReadOnly = True
        Me.TXT_OutputHigh.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OutputHigh.TabIndex = 26
        Me.TXT_OutputHigh.Text = "20000"
        Me.TXT_OutputHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Downscale
        '
        Me.LB_Downscale.Location = New System.Drawing.Point(16, 68)
        Me.LB_Downscale.Name = "LB_Downscale"
        Me.LB_Downscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Downscale.TabIndex = 98
        Me.LB_Downscale.Text = "Downscale : OUT [µA]"
        Me.LB_Downscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OutputLow
        '
        Me.TXT_OutputLow.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputLow.Location = New System.Drawing.Point(141, 67)
        Me.TXT_OutputLow.MaxLength = 6
        Me.TXT_OutputLow.Name = "TXT_OutputLow"
        Me.TXT_OutputLow.ReadOnly = True
        Me.TXT_OutputLow.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OutputLow.TabIndex = 25
        Me.TXT_OutputLow.Text = "4000"
        Me.TXT_OutputLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Type
        '
        Me.LB_Type.Location = New System.Drawing.Point(16, 40)
        Me.LB_Type.Name = "LB_Type"
        Me.LB_Type.Size = New System.Drawing.Size(116, 20)
        Me.LB_Type.TabIndex = 95
        Me.LB_Type.Text = "Type"
        '
        'CB_Output_Type
        '
        Me.CB_Output_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Output_Type.FormattingEnabled = True
        Me.CB_Output_Type.Items.AddRange(New Object() {"4-20 mA Sink", "0-20 mA Sink", "Custom  Sink", "4-20 mA Source", "0-20 mA Source", "Custom  Source"})
        Me.CB_Output_Type.Location = New System.Drawing.Point(141, 40)
        Me.CB_Output_Type.Name = "CB_Output_Type"
        Me.CB_Output_Type.Size = New System.Drawing.Size(140, 21)
        Me.CB_Output_Type.TabIndex = 24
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
        'Pnl_Output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Output)
        Me.Name = "Pnl_Output"
        Me.Size = New System.Drawing.Size(345, 345)
        Me.GB_Output.ResumeLayout(False)
        Me.GB_Output.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Output As System.Windows.Forms.GroupBox
    Private WithEvents Label30 As System.Windows.Forms.Label
    Private WithEvents Label29 As System.Windows.Forms.Label
    Private WithEvents LB_InputHigh As System.Windows.Forms.Label
    Private WithEvents LB_InputLow As System.Windows.Forms.Label
    Private WithEvents TXT_InputLow As System.Windows.Forms.TextBox
    Private WithEvents TXT_InputHigh As System.Windows.Forms.TextBox
    Private WithEvents LB_OverRange As System.Windows.Forms.Label
    Private WithEvents LB_UnderRange As System.Windows.Forms.Label
    Private WithEvents TXT_UnderRange As System.Windows.Forms.TextBox
    Private WithEvents TXT_OverRange As System.Windows.Forms.TextBox
    Private WithEvents LB_inCaseOfFault As System.Windows.Forms.Label
    Private WithEvents TXT_FaultOutputValue As System.Windows.Forms.TextBox
    Private WithEvents LB_FaultOutputValue As System.Windows.Forms.Label
    Private WithEvents LB_Upscale As System.Windows.Forms.Label
    Private WithEvents TXT_OutputHigh As System.Windows.Forms.TextBox
    Private WithEvents LB_Downscale As System.Windows.Forms.Label
    Private WithEvents TXT_OutputLow As System.Windows.Forms.TextBox
    Private WithEvents LB_Type As System.Windows.Forms.Label
    Private WithEvents CB_Output_Type As System.Windows.Forms.ComboBox
    Private WithEvents CBOX_OutOfRange As System.Windows.Forms.CheckBox
    Friend WithEvents Output_ToolTip As System.Windows.Forms.ToolTip

End Class
