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
        Me.CBox_TrimEnable = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBL_SpanTrimMax = New System.Windows.Forms.Label()
        Me.LBL_SpanTrimMin = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_SpanTrimMax = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LBL_ZeroTrimMax = New System.Windows.Forms.Label()
        Me.LBL_ZeroTrimMin = New System.Windows.Forms.Label()
        Me.TXT_ZeroTrimMin = New System.Windows.Forms.TextBox()
        Me.TXT_ZeroTrimMax = New System.Windows.Forms.TextBox()
        Me.TXT_SpanTrimMin = New System.Windows.Forms.TextBox()
        Me.LB_OutDrive = New System.Windows.Forms.Label()
        Me.CB_Drive = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_DFactor = New System.Windows.Forms.TextBox()
        Me.LB_DFactor = New System.Windows.Forms.Label()
        Me.LB_uScaleUnit = New System.Windows.Forms.Label()
        Me.LB_dScaleUnit = New System.Windows.Forms.Label()
        Me.TXT_DownScale = New System.Windows.Forms.TextBox()
        Me.TXT_UpScale = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Output_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pnl_UserCalibration = New D5274S_Rev3.Pnl_UserCalibration()
        Me.GB_Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'CB_Output_Type
        '
        Me.CB_Output_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Output_Type.FormattingEnabled = True
        Me.CB_Output_Type.Items.AddRange(New Object() {"4-20 mA Low", "4-20 mA High", "0-20 mA High", "4-20 mA NE43 Low", "4-20 mA NE43 High", "Custom  Scale"})
        Me.CB_Output_Type.Location = New System.Drawing.Point(162, 73)
        Me.CB_Output_Type.Name = "CB_Output_Type"
        Me.CB_Output_Type.Size = New System.Drawing.Size(141, 21)
        Me.CB_Output_Type.TabIndex = 24
        '
        'LB_Type
        '
        Me.LB_Type.Location = New System.Drawing.Point(5, 74)
        Me.LB_Type.Name = "LB_Type"
        Me.LB_Type.Size = New System.Drawing.Size(116, 20)
        Me.LB_Type.TabIndex = 95
        Me.LB_Type.Text = "Type"
        '
        'TXT_OutputLow
        '
        Me.TXT_OutputLow.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputLow.Location = New System.Drawing.Point(162, 99)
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
        Me.LB_Downscale.Location = New System.Drawing.Point(5, 99)
        Me.LB_Downscale.Name = "LB_Downscale"
        Me.LB_Downscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Downscale.TabIndex = 98
        Me.LB_Downscale.Text = "Downscale :"
        Me.LB_Downscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OutputHigh
        '
        Me.TXT_OutputHigh.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputHigh.Location = New System.Drawing.Point(162, 124)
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
        Me.LB_Upscale.Location = New System.Drawing.Point(5, 124)
        Me.LB_Upscale.Name = "LB_Upscale"
        Me.LB_Upscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Upscale.TabIndex = 96
        Me.LB_Upscale.Text = "Upscale : "
        Me.LB_Upscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_FaultOutputValue
        '
        Me.LB_FaultOutputValue.Location = New System.Drawing.Point(5, 199)
        Me.LB_FaultOutputValue.Name = "LB_FaultOutputValue"
        Me.LB_FaultOutputValue.Size = New System.Drawing.Size(119, 20)
        Me.LB_FaultOutputValue.TabIndex = 104
        Me.LB_FaultOutputValue.Text = "Fault output value :"
        Me.LB_FaultOutputValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_FaultOutputValue
        '
        Me.TXT_FaultOutputValue.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_FaultOutputValue.Location = New System.Drawing.Point(162, 199)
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
        Me.TXT_OverRange.Location = New System.Drawing.Point(162, 174)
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
        Me.TXT_UnderRange.Location = New System.Drawing.Point(162, 149)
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
        Me.LB_UnderRange.Location = New System.Drawing.Point(5, 149)
        Me.LB_UnderRange.Name = "LB_UnderRange"
        Me.LB_UnderRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_UnderRange.TabIndex = 110
        Me.LB_UnderRange.Text = "Under range :"
        Me.LB_UnderRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_OverRange
        '
        Me.LB_OverRange.Location = New System.Drawing.Point(5, 174)
        Me.LB_OverRange.Name = "LB_OverRange"
        Me.LB_OverRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_OverRange.TabIndex = 111
        Me.LB_OverRange.Text = "Over range :"
        Me.LB_OverRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.CBox_TrimEnable)
        Me.GB_Output.Controls.Add(Me.Label8)
        Me.GB_Output.Controls.Add(Me.LBL_SpanTrimMax)
        Me.GB_Output.Controls.Add(Me.LBL_SpanTrimMin)
        Me.GB_Output.Controls.Add(Me.Label7)
        Me.GB_Output.Controls.Add(Me.TXT_SpanTrimMax)
        Me.GB_Output.Controls.Add(Me.Label9)
        Me.GB_Output.Controls.Add(Me.Label10)
        Me.GB_Output.Controls.Add(Me.Label11)
        Me.GB_Output.Controls.Add(Me.LBL_ZeroTrimMax)
        Me.GB_Output.Controls.Add(Me.LBL_ZeroTrimMin)
        Me.GB_Output.Controls.Add(Me.TXT_ZeroTrimMin)
        Me.GB_Output.Controls.Add(Me.TXT_ZeroTrimMax)
        Me.GB_Output.Controls.Add(Me.TXT_SpanTrimMin)
        Me.GB_Output.Controls.Add(Me.LB_OutDrive)
        Me.GB_Output.Controls.Add(Me.CB_Drive)
        Me.GB_Output.Controls.Add(Me.Label6)
        Me.GB_Output.Controls.Add(Me.TXT_DFactor)
        Me.GB_Output.Controls.Add(Me.LB_DFactor)
        Me.GB_Output.Controls.Add(Me.LB_uScaleUnit)
        Me.GB_Output.Controls.Add(Me.LB_dScaleUnit)
        Me.GB_Output.Controls.Add(Me.TXT_DownScale)
        Me.GB_Output.Controls.Add(Me.TXT_UpScale)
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
        'CBox_TrimEnable
        '
        Me.CBox_TrimEnable.AutoSize = True
        Me.CBox_TrimEnable.Location = New System.Drawing.Point(162, 353)
        Me.CBox_TrimEnable.Name = "CBox_TrimEnable"
        Me.CBox_TrimEnable.Size = New System.Drawing.Size(15, 14)
        Me.CBox_TrimEnable.TabIndex = 150
        Me.CBox_TrimEnable.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 349)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 20)
        Me.Label8.TabIndex = 149
        Me.Label8.Text = "Output trimmers enable :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_SpanTrimMax
        '
        Me.LBL_SpanTrimMax.Location = New System.Drawing.Point(5, 324)
        Me.LBL_SpanTrimMax.Name = "LBL_SpanTrimMax"
        Me.LBL_SpanTrimMax.Size = New System.Drawing.Size(151, 20)
        Me.LBL_SpanTrimMax.TabIndex = 146
        Me.LBL_SpanTrimMax.Text = "Span trimmer max variation :"
        Me.LBL_SpanTrimMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_SpanTrimMin
        '
        Me.LBL_SpanTrimMin.Location = New System.Drawing.Point(5, 299)
        Me.LBL_SpanTrimMin.Name = "LBL_SpanTrimMin"
        Me.LBL_SpanTrimMin.Size = New System.Drawing.Size(137, 20)
        Me.LBL_SpanTrimMin.TabIndex = 145
        Me.LBL_SpanTrimMin.Text = "Span trimmer min variation :"
        Me.LBL_SpanTrimMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(212, 325)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 20)
        Me.Label7.TabIndex = 144
        Me.Label7.Text = " [%]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_SpanTrimMax
        '
        Me.TXT_SpanTrimMax.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_SpanTrimMax.Location = New System.Drawing.Point(162, 324)
        Me.TXT_SpanTrimMax.MaxLength = 4
        Me.TXT_SpanTrimMax.Name = "TXT_SpanTrimMax"
        Me.TXT_SpanTrimMax.Size = New System.Drawing.Size(50, 20)
        Me.TXT_SpanTrimMax.TabIndex = 143
        Me.TXT_SpanTrimMax.Text = "10"
        Me.TXT_SpanTrimMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(212, 301)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 20)
        Me.Label9.TabIndex = 141
        Me.Label9.Text = " [%]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(212, 275)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 20)
        Me.Label10.TabIndex = 140
        Me.Label10.Text = " [%]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(212, 249)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 20)
        Me.Label11.TabIndex = 139
        Me.Label11.Text = " [%]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_ZeroTrimMax
        '
        Me.LBL_ZeroTrimMax.Location = New System.Drawing.Point(5, 274)
        Me.LBL_ZeroTrimMax.Name = "LBL_ZeroTrimMax"
        Me.LBL_ZeroTrimMax.Size = New System.Drawing.Size(151, 20)
        Me.LBL_ZeroTrimMax.TabIndex = 138
        Me.LBL_ZeroTrimMax.Text = "Zero trimmer max variation :"
        Me.LBL_ZeroTrimMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_ZeroTrimMin
        '
        Me.LBL_ZeroTrimMin.Location = New System.Drawing.Point(5, 249)
        Me.LBL_ZeroTrimMin.Name = "LBL_ZeroTrimMin"
        Me.LBL_ZeroTrimMin.Size = New System.Drawing.Size(137, 20)
        Me.LBL_ZeroTrimMin.TabIndex = 137
        Me.LBL_ZeroTrimMin.Text = "Zero trimmer min variation :"
        Me.LBL_ZeroTrimMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_ZeroTrimMin
        '
        Me.TXT_ZeroTrimMin.BackColor = System.Drawing.Color.White
        Me.TXT_ZeroTrimMin.Location = New System.Drawing.Point(162, 249)
        Me.TXT_ZeroTrimMin.MaxLength = 4
        Me.TXT_ZeroTrimMin.Name = "TXT_ZeroTrimMin"
        Me.TXT_ZeroTrimMin.Size = New System.Drawing.Size(50, 20)
        Me.TXT_ZeroTrimMin.TabIndex = 133
        Me.TXT_ZeroTrimMin.Text = "-10"
        Me.TXT_ZeroTrimMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_ZeroTrimMax
        '
        Me.TXT_ZeroTrimMax.BackColor = System.Drawing.Color.White
        Me.TXT_ZeroTrimMax.Location = New System.Drawing.Point(162, 274)
        Me.TXT_ZeroTrimMax.MaxLength = 4
        Me.TXT_ZeroTrimMax.Name = "TXT_ZeroTrimMax"
        Me.TXT_ZeroTrimMax.Size = New System.Drawing.Size(50, 20)
        Me.TXT_ZeroTrimMax.TabIndex = 134
        Me.TXT_ZeroTrimMax.Text = "47"
        Me.TXT_ZeroTrimMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_SpanTrimMin
        '
        Me.TXT_SpanTrimMin.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_SpanTrimMin.Location = New System.Drawing.Point(162, 299)
        Me.TXT_SpanTrimMin.MaxLength = 4
        Me.TXT_SpanTrimMin.Name = "TXT_SpanTrimMin"
        Me.TXT_SpanTrimMin.Size = New System.Drawing.Size(50, 20)
        Me.TXT_SpanTrimMin.TabIndex = 135
        Me.TXT_SpanTrimMin.Text = "-47"
        Me.TXT_SpanTrimMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_OutDrive
        '
        Me.LB_OutDrive.Location = New System.Drawing.Point(5, 49)
        Me.LB_OutDrive.Name = "LB_OutDrive"
        Me.LB_OutDrive.Size = New System.Drawing.Size(116, 20)
        Me.LB_OutDrive.TabIndex = 132
        Me.LB_OutDrive.Text = "Drive"
        '
        'CB_Drive
        '
        Me.CB_Drive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Drive.FormattingEnabled = True
        Me.CB_Drive.Items.AddRange(New Object() {"Source", "Sink"})
        Me.CB_Drive.Location = New System.Drawing.Point(162, 47)
        Me.CB_Drive.Name = "CB_Drive"
        Me.CB_Drive.Size = New System.Drawing.Size(141, 21)
        Me.CB_Drive.TabIndex = 131
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(212, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 20)
        Me.Label6.TabIndex = 125
        Me.Label6.Text = " [s]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_DFactor
        '
        Me.TXT_DFactor.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_DFactor.Location = New System.Drawing.Point(162, 224)
        Me.TXT_DFactor.MaxLength = 2
        Me.TXT_DFactor.Name = "TXT_DFactor"
        Me.TXT_DFactor.Size = New System.Drawing.Size(50, 20)
        Me.TXT_DFactor.TabIndex = 124
        Me.TXT_DFactor.Text = "0"
        Me.TXT_DFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_DFactor
        '
        Me.LB_DFactor.Location = New System.Drawing.Point(5, 224)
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
        Me.LB_uScaleUnit.Location = New System.Drawing.Point(295, 129)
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
        Me.LB_dScaleUnit.Location = New System.Drawing.Point(295, 103)
        Me.LB_dScaleUnit.Name = "LB_dScaleUnit"
        Me.LB_dScaleUnit.Size = New System.Drawing.Size(24, 13)
        Me.LB_dScaleUnit.TabIndex = 121
        Me.LB_dScaleUnit.Text = "[°C]"
        Me.LB_dScaleUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_DownScale
        '
        Me.TXT_DownScale.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_DownScale.Location = New System.Drawing.Point(241, 99)
        Me.TXT_DownScale.MaxLength = 8
        Me.TXT_DownScale.Name = "TXT_DownScale"
        Me.TXT_DownScale.Size = New System.Drawing.Size(50, 20)
        Me.TXT_DownScale.TabIndex = 119
        Me.TXT_DownScale.Text = "0.0"
        Me.TXT_DownScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_UpScale
        '
        Me.TXT_UpScale.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_UpScale.Location = New System.Drawing.Point(241, 125)
        Me.TXT_UpScale.MaxLength = 8
        Me.TXT_UpScale.Name = "TXT_UpScale"
        Me.TXT_UpScale.Size = New System.Drawing.Size(50, 20)
        Me.TXT_UpScale.TabIndex = 120
        Me.TXT_UpScale.Text = "0.0"
        Me.TXT_UpScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(212, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 20)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = " [µA]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(212, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 20)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = " [µA]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(212, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 20)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = " [µA]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(212, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 20)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = " [µA]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(212, 98)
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
    Private WithEvents TXT_OutputLow As TextBox
    Private WithEvents LB_Downscale As System.Windows.Forms.Label
    Private WithEvents TXT_OutputHigh As TextBox
    Private WithEvents LB_Upscale As System.Windows.Forms.Label
    Private WithEvents LB_FaultOutputValue As System.Windows.Forms.Label
    Private WithEvents TXT_FaultOutputValue As TextBox
    Private WithEvents TXT_OverRange As TextBox
    Private WithEvents TXT_UnderRange As TextBox
    Private WithEvents LB_UnderRange As System.Windows.Forms.Label
    Private WithEvents LB_OverRange As System.Windows.Forms.Label
    Private WithEvents Label5 As Label
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Private WithEvents Label1 As Label
    Friend WithEvents Output_ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LB_uScaleUnit As System.Windows.Forms.Label
    Friend WithEvents LB_dScaleUnit As System.Windows.Forms.Label
    Friend WithEvents TXT_DownScale As System.Windows.Forms.TextBox
    Friend WithEvents TXT_UpScale As System.Windows.Forms.TextBox
    Private WithEvents LB_DFactor As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents TXT_DFactor As TextBox
    Private WithEvents LB_OutDrive As System.Windows.Forms.Label
    Private WithEvents CB_Drive As System.Windows.Forms.ComboBox
    Public WithEvents Pnl_UserCalibration As Pnl_UserCalibration
    Public WithEvents GB_Output As System.Windows.Forms.GroupBox
    Friend WithEvents CBox_TrimEnable As CheckBox
    Private WithEvents Label8 As Label
    Private WithEvents LBL_SpanTrimMax As Label
    Private WithEvents LBL_SpanTrimMin As Label
    Private WithEvents Label7 As Label
    Private WithEvents TXT_SpanTrimMax As TextBox
    Private WithEvents Label9 As Label
    Private WithEvents Label10 As Label
    Private WithEvents Label11 As Label
    Private WithEvents LBL_ZeroTrimMax As Label
    Private WithEvents LBL_ZeroTrimMin As Label
    Private WithEvents TXT_ZeroTrimMin As TextBox
    Private WithEvents TXT_ZeroTrimMax As TextBox
    Private WithEvents TXT_SpanTrimMin As TextBox
End Class
