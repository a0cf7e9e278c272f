<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Output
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
        Me.components = New System.ComponentModel.Container()
        Me.CB_Output_Type = New System.Windows.Forms.ComboBox()
        Me.LB_Type = New System.Windows.Forms.Label()
        Me.TXT_OutputLow = New System.Windows.Forms.TextBox()
        Me.LB_Downscale = New System.Windows.Forms.Label()
        Me.TXT_OutputHigh = New System.Windows.Forms.TextBox()
        Me.LB_Upscale = New System.Windows.Forms.Label()
        Me.LB_FaultOutputValue = New System.Windows.Forms.Label()
        Me.TXT_FaultOutputValue = New System.Windows.Forms.TextBox()
        Me.TXT_OverRange = New System.Windows.Forms.TextBox()
        Me.TXT_UnderRange = New System.Windows.Forms.TextBox()
        Me.LB_UnderRange = New System.Windows.Forms.Label()
        Me.LB_OverRange = New System.Windows.Forms.Label()
        Me.GB_Output = New System.Windows.Forms.GroupBox()
        Me.LB_OutDrive = New System.Windows.Forms.Label()
        Me.CB_Drive = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_DFactor = New System.Windows.Forms.TextBox()
        Me.LB_DFactor = New System.Windows.Forms.Label()
        Me.LB_uScaleUnit = New System.Windows.Forms.Label()
        Me.LB_dScaleUnit = New System.Windows.Forms.Label()
        Me.TXT_DownScale = New System.Windows.Forms.TextBox()
        Me.TXT_UpScale = New System.Windows.Forms.TextBox()
        Me.LB_Functions = New System.Windows.Forms.Label()
        Me.CB_Output_Functions = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Output_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pnl_Faults = New D5072_73_Rev3.Pnl_Faults()
        Me.Pnl_UserCalibration = New D5072_73_Rev3.Pnl_UserCalibration()
        Me.GB_Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'CB_Output_Type
        '
        Me.CB_Output_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Output_Type.FormattingEnabled = True
        Me.CB_Output_Type.Items.AddRange(New Object() {"4-20 mA Low", "4-20 mA High", "0-20 mA High", "4-20 mA NE43 Low", "4-20 mA NE43 High", "Custom  Scale"})
        Me.CB_Output_Type.Location = New System.Drawing.Point(141, 66)
        Me.CB_Output_Type.Name = "CB_Output_Type"
        Me.CB_Output_Type.Size = New System.Drawing.Size(141, 21)
        Me.CB_Output_Type.TabIndex = 24
        '
        'LB_Type
        '
        Me.LB_Type.Location = New System.Drawing.Point(16, 67)
        Me.LB_Type.Name = "LB_Type"
        Me.LB_Type.Size = New System.Drawing.Size(116, 20)
        Me.LB_Type.TabIndex = 95
        Me.LB_Type.Text = "Type"
        '
        'TXT_OutputLow
        '
        Me.TXT_OutputLow.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputLow.Location = New System.Drawing.Point(141, 92)
        Me.TXT_OutputLow.MaxLength = 8
        Me.TXT_OutputLow.Name = "TXT_OutputLow"
        Me.TXT_OutputLow.ReadOnly = True
        Me.TXT_OutputLow.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OutputLow.TabIndex = 25
        Me.TXT_OutputLow.Text = "4000.0"
        Me.TXT_OutputLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Downscale
        '
        Me.LB_Downscale.Location = New System.Drawing.Point(16, 93)
        Me.LB_Downscale.Name = "LB_Downscale"
        Me.LB_Downscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Downscale.TabIndex = 98
        Me.LB_Downscale.Text = "Downscale :"
        Me.LB_Downscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OutputHigh
        '
        Me.TXT_OutputHigh.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputHigh.Location = New System.Drawing.Point(141, 118)
        Me.TXT_OutputHigh.MaxLength = 8
        Me.TXT_OutputHigh.Name = "TXT_OutputHigh"
        Me.TXT_OutputHigh.ReadOnly = True
        Me.TXT_OutputHigh.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OutputHigh.TabIndex = 26
        Me.TXT_OutputHigh.Text = "20000.0"
        Me.TXT_OutputHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Upscale
        '
        Me.LB_Upscale.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LB_Upscale.Location = New System.Drawing.Point(16, 119)
        Me.LB_Upscale.Name = "LB_Upscale"
        Me.LB_Upscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Upscale.TabIndex = 96
        Me.LB_Upscale.Text = "Upscale : "
        Me.LB_Upscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_FaultOutputValue
        '
        Me.LB_FaultOutputValue.Location = New System.Drawing.Point(16, 196)
        Me.LB_FaultOutputValue.Name = "LB_FaultOutputValue"
        Me.LB_FaultOutputValue.Size = New System.Drawing.Size(119, 20)
        Me.LB_FaultOutputValue.TabIndex = 104
        Me.LB_FaultOutputValue.Text = "Fault output value :"
        Me.LB_FaultOutputValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_FaultOutputValue
        '
        Me.TXT_FaultOutputValue.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_FaultOutputValue.Location = New System.Drawing.Point(141, 196)
        Me.TXT_FaultOutputValue.MaxLength = 8
        Me.TXT_FaultOutputValue.Name = "TXT_FaultOutputValue"
        Me.TXT_FaultOutputValue.Size = New System.Drawing.Size(50, 20)
        Me.TXT_FaultOutputValue.TabIndex = 29
        Me.TXT_FaultOutputValue.Text = "22000.0"
        Me.TXT_FaultOutputValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OverRange
        '
        Me.TXT_OverRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_OverRange.Location = New System.Drawing.Point(141, 170)
        Me.TXT_OverRange.MaxLength = 8
        Me.TXT_OverRange.Name = "TXT_OverRange"
        Me.TXT_OverRange.ReadOnly = True
        Me.TXT_OverRange.Size = New System.Drawing.Size(50, 20)
        Me.TXT_OverRange.TabIndex = 28
        Me.TXT_OverRange.Text = "20800.0"
        Me.TXT_OverRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_UnderRange
        '
        Me.TXT_UnderRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_UnderRange.Location = New System.Drawing.Point(141, 144)
        Me.TXT_UnderRange.MaxLength = 8
        Me.TXT_UnderRange.Name = "TXT_UnderRange"
        Me.TXT_UnderRange.ReadOnly = True
        Me.TXT_UnderRange.Size = New System.Drawing.Size(50, 20)
        Me.TXT_UnderRange.TabIndex = 27
        Me.TXT_UnderRange.Text = "3600.0"
        Me.TXT_UnderRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_UnderRange
        '
        Me.LB_UnderRange.Location = New System.Drawing.Point(16, 145)
        Me.LB_UnderRange.Name = "LB_UnderRange"
        Me.LB_UnderRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_UnderRange.TabIndex = 110
        Me.LB_UnderRange.Text = "Under range :"
        Me.LB_UnderRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_OverRange
        '
        Me.LB_OverRange.Location = New System.Drawing.Point(16, 172)
        Me.LB_OverRange.Name = "LB_OverRange"
        Me.LB_OverRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_OverRange.TabIndex = 111
        Me.LB_OverRange.Text = "Over range :"
        Me.LB_OverRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.LB_OutDrive)
        Me.GB_Output.Controls.Add(Me.CB_Drive)
        Me.GB_Output.Controls.Add(Me.Label6)
        Me.GB_Output.Controls.Add(Me.TXT_DFactor)
        Me.GB_Output.Controls.Add(Me.LB_DFactor)
        Me.GB_Output.Controls.Add(Me.LB_uScaleUnit)
        Me.GB_Output.Controls.Add(Me.LB_dScaleUnit)
        Me.GB_Output.Controls.Add(Me.TXT_DownScale)
        Me.GB_Output.Controls.Add(Me.TXT_UpScale)
        Me.GB_Output.Controls.Add(Me.LB_Functions)
        Me.GB_Output.Controls.Add(Me.CB_Output_Functions)
        Me.GB_Output.Controls.Add(Me.Label5)
        Me.GB_Output.Controls.Add(Me.Label4)
        Me.GB_Output.Controls.Add(Me.Label3)
        Me.GB_Output.Controls.Add(Me.Label2)
        Me.GB_Output.Controls.Add(Me.Label1)
        Me.GB_Output.Controls.Add(Me.LB_OverRange)
        Me.GB_Output.Controls.Add(Me.LB_UnderRange)
        Me.GB_Output.Controls.Add(Me.TXT_UnderRange)
        Me.GB_Output.Controls.Add(Me.TXT_OverRange)
        Me.GB_Output.Controls.Add(Me.TXT_FaultOutputValue)
        Me.GB_Output.Controls.Add(Me.LB_FaultOutputValue)
        Me.GB_Output.Controls.Add(Me.LB_Upscale)
        Me.GB_Output.Controls.Add(Me.TXT_OutputHigh)
        Me.GB_Output.Controls.Add(Me.LB_Downscale)
        Me.GB_Output.Controls.Add(Me.TXT_OutputLow)
        Me.GB_Output.Controls.Add(Me.LB_Type)
        Me.GB_Output.Controls.Add(Me.CB_Output_Type)
        Me.GB_Output.Controls.Add(Me.Pnl_Faults)
        Me.GB_Output.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Output.Location = New System.Drawing.Point(0, 0)
        Me.GB_Output.MaximumSize = New System.Drawing.Size(325, 416)
        Me.GB_Output.MinimumSize = New System.Drawing.Size(325, 416)
        Me.GB_Output.Name = "GB_Output"
        Me.GB_Output.Size = New System.Drawing.Size(325, 416)
        Me.GB_Output.TabIndex = 39
        Me.GB_Output.TabStop = False
        Me.GB_Output.Text = "Output"
        '
        'LB_OutDrive
        '
        Me.LB_OutDrive.Location = New System.Drawing.Point(16, 41)
        Me.LB_OutDrive.Name = "LB_OutDrive"
        Me.LB_OutDrive.Size = New System.Drawing.Size(116, 20)
        Me.LB_OutDrive.TabIndex = 132
        Me.LB_OutDrive.Text = "Drive"
        '
        'CB_Drive
        '
        Me.CB_Drive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Drive.FormattingEnabled = True
        Me.CB_Drive.Items.AddRange(New Object() {"Sink", "Source"})
        Me.CB_Drive.Location = New System.Drawing.Point(141, 40)
        Me.CB_Drive.Name = "CB_Drive"
        Me.CB_Drive.Size = New System.Drawing.Size(141, 21)
        Me.CB_Drive.TabIndex = 131
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(193, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 20)
        Me.Label6.TabIndex = 125
        Me.Label6.Text = " [s]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_DFactor
        '
        Me.TXT_DFactor.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_DFactor.Location = New System.Drawing.Point(141, 220)
        Me.TXT_DFactor.MaxLength = 2
        Me.TXT_DFactor.Name = "TXT_DFactor"
        Me.TXT_DFactor.Size = New System.Drawing.Size(50, 20)
        Me.TXT_DFactor.TabIndex = 124
        Me.TXT_DFactor.Text = "0"
        Me.TXT_DFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_DFactor
        '
        Me.LB_DFactor.Location = New System.Drawing.Point(16, 220)
        Me.LB_DFactor.Name = "LB_DFactor"
        Me.LB_DFactor.Size = New System.Drawing.Size(98, 20)
        Me.LB_DFactor.TabIndex = 123
        Me.LB_DFactor.Text = "Damping factor :"
        Me.LB_DFactor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_uScaleUnit
        '
        Me.LB_uScaleUnit.AutoSize = True
        Me.LB_uScaleUnit.BackColor = System.Drawing.Color.Transparent
        Me.LB_uScaleUnit.Location = New System.Drawing.Point(285, 122)
        Me.LB_uScaleUnit.Name = "LB_uScaleUnit"
        Me.LB_uScaleUnit.Size = New System.Drawing.Size(24, 13)
        Me.LB_uScaleUnit.TabIndex = 122
        Me.LB_uScaleUnit.Text = "[°C]"
        Me.LB_uScaleUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_dScaleUnit
        '
        Me.LB_dScaleUnit.AutoSize = True
        Me.LB_dScaleUnit.BackColor = System.Drawing.Color.Transparent
        Me.LB_dScaleUnit.Location = New System.Drawing.Point(285, 96)
        Me.LB_dScaleUnit.Name = "LB_dScaleUnit"
        Me.LB_dScaleUnit.Size = New System.Drawing.Size(24, 13)
        Me.LB_dScaleUnit.TabIndex = 121
        Me.LB_dScaleUnit.Text = "[°C]"
        Me.LB_dScaleUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_DownScale
        '
        Me.TXT_DownScale.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_DownScale.Location = New System.Drawing.Point(222, 92)
        Me.TXT_DownScale.MaxLength = 8
        Me.TXT_DownScale.Name = "TXT_DownScale"
        Me.TXT_DownScale.Size = New System.Drawing.Size(60, 20)
        Me.TXT_DownScale.TabIndex = 119
        Me.TXT_DownScale.Text = "0.0"
        Me.TXT_DownScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_UpScale
        '
        Me.TXT_UpScale.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_UpScale.Location = New System.Drawing.Point(222, 118)
        Me.TXT_UpScale.MaxLength = 8
        Me.TXT_UpScale.Name = "TXT_UpScale"
        Me.TXT_UpScale.Size = New System.Drawing.Size(60, 20)
        Me.TXT_UpScale.TabIndex = 120
        Me.TXT_UpScale.Text = "0.0"
        Me.TXT_UpScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Functions
        '
        Me.LB_Functions.Location = New System.Drawing.Point(16, 12)
        Me.LB_Functions.Name = "LB_Functions"
        Me.LB_Functions.Size = New System.Drawing.Size(116, 20)
        Me.LB_Functions.TabIndex = 118
        Me.LB_Functions.Text = "Function"
        '
        'CB_Output_Functions
        '
        Me.CB_Output_Functions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Output_Functions.FormattingEnabled = True
        Me.CB_Output_Functions.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.CB_Output_Functions.Items.AddRange(New Object() {"Input 1", "Input 2", "Input 1 + Input 2", "Input 1 -  Input 2", "Min(Input 1 ,  Input 2)", "Max(Input 1 ,  Input 2)"})
        Me.CB_Output_Functions.Location = New System.Drawing.Point(141, 11)
        Me.CB_Output_Functions.Name = "CB_Output_Functions"
        Me.CB_Output_Functions.Size = New System.Drawing.Size(141, 21)
        Me.CB_Output_Functions.TabIndex = 117
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(193, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 20)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = " [µA]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(193, 170)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 20)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = " [µA]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(193, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 20)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = " [µA]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(193, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 20)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = " [µA]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(193, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 20)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = " [µA]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Pnl_Faults
        '
        Me.Pnl_Faults._FaultMask = 0
        Me.Pnl_Faults._OutputFunction = D5072_73_Rev3.Pnl_Faults.ChannelEnum.Ch1
        Me.Pnl_Faults._OutputId = Nothing
        Me.Pnl_Faults._Parent = Nothing
        Me.Pnl_Faults._SkipEvents = False
        Me.Pnl_Faults.Location = New System.Drawing.Point(-1, 248)
        Me.Pnl_Faults.MaximumSize = New System.Drawing.Size(320, 160)
        Me.Pnl_Faults.MinimumSize = New System.Drawing.Size(320, 160)
        Me.Pnl_Faults.Name = "Pnl_Faults"
        Me.Pnl_Faults.Size = New System.Drawing.Size(320, 160)
        Me.Pnl_Faults.TabIndex = 133
        '
        'Pnl_UserCalibration
        '
        Me.Pnl_UserCalibration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_UserCalibration.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_UserCalibration.MaximumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_UserCalibration.MinimumSize = New System.Drawing.Size(325, 416)
        Me.Pnl_UserCalibration.Name = "Pnl_UserCalibration"
        Me.Pnl_UserCalibration.Size = New System.Drawing.Size(325, 416)
        Me.Pnl_UserCalibration.TabIndex = 133
        Me.Pnl_UserCalibration.Visible = False
        '
        'Pnl_Output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Output)
        Me.Controls.Add(Me.Pnl_UserCalibration)
        Me.MaximumSize = New System.Drawing.Size(325, 416)
        Me.MinimumSize = New System.Drawing.Size(325, 416)
        Me.Name = "Pnl_Output"
        Me.Size = New System.Drawing.Size(325, 416)
        Me.GB_Output.ResumeLayout(False)
        Me.GB_Output.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents CB_Output_Type As System.Windows.Forms.ComboBox
    Private WithEvents LB_Type As System.Windows.Forms.Label
    Private WithEvents TXT_OutputLow As System.Windows.Forms.TextBox
    Private WithEvents LB_Downscale As System.Windows.Forms.Label
    Private WithEvents TXT_OutputHigh As System.Windows.Forms.TextBox
    Private WithEvents LB_Upscale As System.Windows.Forms.Label
    Private WithEvents LB_FaultOutputValue As System.Windows.Forms.Label
    Private WithEvents TXT_FaultOutputValue As System.Windows.Forms.TextBox
    Private WithEvents TXT_OverRange As System.Windows.Forms.TextBox
    Private WithEvents TXT_UnderRange As System.Windows.Forms.TextBox
    Private WithEvents LB_UnderRange As System.Windows.Forms.Label
    Private WithEvents LB_OverRange As System.Windows.Forms.Label
    Private WithEvents LB_Functions As System.Windows.Forms.Label
    Private WithEvents CB_Output_Functions As System.Windows.Forms.ComboBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Output_ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LB_uScaleUnit As System.Windows.Forms.Label
    Friend WithEvents LB_dScaleUnit As System.Windows.Forms.Label
    Friend WithEvents TXT_DownScale As System.Windows.Forms.TextBox
    Friend WithEvents TXT_UpScale As System.Windows.Forms.TextBox
    Private WithEvents LB_DFactor As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents TXT_DFactor As System.Windows.Forms.TextBox
    Private WithEvents LB_OutDrive As System.Windows.Forms.Label
    Private WithEvents CB_Drive As System.Windows.Forms.ComboBox
    Public WithEvents Pnl_UserCalibration As D5072_73_Rev3.Pnl_UserCalibration
    Public WithEvents GB_Output As System.Windows.Forms.GroupBox
    Friend WithEvents Pnl_Faults As D5072_73_Rev3.Pnl_Faults

End Class
