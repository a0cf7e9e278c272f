<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Output
    Inherits System.Windows.Forms.UserControl

    'UserControl1 esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.BT_Adv_settings = New System.Windows.Forms.Button()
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
        Me.PNL_More = New System.Windows.Forms.Panel()
        Me.CBOX_Input4B = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input3B = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input2B = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input1B = New System.Windows.Forms.CheckBox()
        Me.RB_Min = New System.Windows.Forms.RadioButton()
        Me.RB_Max = New System.Windows.Forms.RadioButton()
        Me.RB_Addition = New System.Windows.Forms.RadioButton()
        Me.RB_Subtraction = New System.Windows.Forms.RadioButton()
        Me.RB_None = New System.Windows.Forms.RadioButton()
        Me.BTN_Back = New System.Windows.Forms.Button()
        Me.LB_InputB_Selector = New System.Windows.Forms.Label()
        Me.LB_Out_operation = New System.Windows.Forms.Label()
        Me.CBOX_Input4 = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input3 = New System.Windows.Forms.CheckBox()
        Me.CBOX_Input2 = New System.Windows.Forms.CheckBox()
        Me.LB_InputA_Selector = New System.Windows.Forms.Label()
        Me.CBOX_Input1 = New System.Windows.Forms.CheckBox()
        Me.Output_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Output.SuspendLayout()
        Me.PNL_More.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.PNL_More)
        Me.GB_Output.Controls.Add(Me.BT_Adv_settings)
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
        Me.GB_Output.Size = New System.Drawing.Size(295, 200)
        Me.GB_Output.TabIndex = 38
        Me.GB_Output.TabStop = False
        Me.GB_Output.Text = "Output"
        '
        'BT_Adv_settings
        '
        Me.BT_Adv_settings.Location = New System.Drawing.Point(6, 160)
        Me.BT_Adv_settings.Name = "BT_Adv_settings"
        Me.BT_Adv_settings.Size = New System.Drawing.Size(126, 23)
        Me.BT_Adv_settings.TabIndex = 128
        Me.BT_Adv_settings.Text = "Advanced settings"
        Me.BT_Adv_settings.UseVisualStyleBackColor = True
        '
        'CBOX_OutOfRange
        '
        Me.CBOX_OutOfRange.AutoSize = True
        Me.CBOX_OutOfRange.Location = New System.Drawing.Point(131, 139)
        Me.CBOX_OutOfRange.Name = "CBOX_OutOfRange"
        Me.CBOX_OutOfRange.Size = New System.Drawing.Size(85, 17)
        Me.CBOX_OutOfRange.TabIndex = 120
        Me.CBOX_OutOfRange.Text = "Out of range"
        Me.CBOX_OutOfRange.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(171, 59)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 18)
        Me.Label30.TabIndex = 117
        Me.Label30.Text = "←"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(171, 40)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 18)
        Me.Label29.TabIndex = 116
        Me.Label29.Text = "←"
        '
        'LB_InputHigh
        '
        Me.LB_InputHigh.AutoSize = True
        Me.LB_InputHigh.Location = New System.Drawing.Point(239, 63)
        Me.LB_InputHigh.Name = "LB_InputHigh"
        Me.LB_InputHigh.Size = New System.Drawing.Size(18, 13)
        Me.LB_InputHigh.TabIndex = 115
        Me.LB_InputHigh.Text = "IN"
        Me.LB_InputHigh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_InputLow
        '
        Me.LB_InputLow.AutoSize = True
        Me.LB_InputLow.Location = New System.Drawing.Point(239, 44)
        Me.LB_InputLow.Name = "LB_InputLow"
        Me.LB_InputLow.Size = New System.Drawing.Size(18, 13)
        Me.LB_InputLow.TabIndex = 114
        Me.LB_InputLow.Text = "IN"
        Me.LB_InputLow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_InputLow
        '
        Me.TXT_InputLow.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_InputLow.Location = New System.Drawing.Point(198, 39)
        Me.TXT_InputLow.MaxLength = 6
        Me.TXT_InputLow.Name = "TXT_InputLow"
        Me.TXT_InputLow.Size = New System.Drawing.Size(38, 20)
        Me.TXT_InputLow.TabIndex = 112
        Me.TXT_InputLow.Text = "0.0"
        Me.TXT_InputLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_InputHigh
        '
        Me.TXT_InputHigh.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_InputHigh.Location = New System.Drawing.Point(198, 58)
        Me.TXT_InputHigh.MaxLength = 6
        Me.TXT_InputHigh.Name = "TXT_InputHigh"
        Me.TXT_InputHigh.Size = New System.Drawing.Size(38, 20)
        Me.TXT_InputHigh.TabIndex = 113
        Me.TXT_InputHigh.Text = "0.0"
        Me.TXT_InputHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_OverRange
        '
        Me.LB_OverRange.Location = New System.Drawing.Point(6, 100)
        Me.LB_OverRange.Name = "LB_OverRange"
        Me.LB_OverRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_OverRange.TabIndex = 111
        Me.LB_OverRange.Text = "Over range            [µA]"
        Me.LB_OverRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_UnderRange
        '
        Me.LB_UnderRange.Location = New System.Drawing.Point(6, 80)
        Me.LB_UnderRange.Name = "LB_UnderRange"
        Me.LB_UnderRange.Size = New System.Drawing.Size(116, 20)
        Me.LB_UnderRange.TabIndex = 110
        Me.LB_UnderRange.Text = "Under range          [µA]"
        Me.LB_UnderRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_UnderRange
        '
        Me.TXT_UnderRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_UnderRange.Location = New System.Drawing.Point(131, 79)
        Me.TXT_UnderRange.MaxLength = 6
        Me.TXT_UnderRange.Name = "TXT_UnderRange"
        Me.TXT_UnderRange.ReadOnly = True
        Me.TXT_UnderRange.Size = New System.Drawing.Size(38, 20)
        Me.TXT_UnderRange.TabIndex = 27
        Me.TXT_UnderRange.Text = "3600"
        Me.TXT_UnderRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OverRange
        '
        Me.TXT_OverRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_OverRange.Location = New System.Drawing.Point(131, 99)
        Me.TXT_OverRange.MaxLength = 6
        Me.TXT_OverRange.Name = "TXT_OverRange"
        Me.TXT_OverRange.ReadOnly = True
        Me.TXT_OverRange.Size = New System.Drawing.Size(38, 20)
        Me.TXT_OverRange.TabIndex = 28
        Me.TXT_OverRange.Text = "20800"
        Me.TXT_OverRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_inCaseOfFault
        '
        Me.LB_inCaseOfFault.AutoSize = True
        Me.LB_inCaseOfFault.Location = New System.Drawing.Point(6, 140)
        Me.LB_inCaseOfFault.Name = "LB_inCaseOfFault"
        Me.LB_inCaseOfFault.Size = New System.Drawing.Size(85, 13)
        Me.LB_inCaseOfFault.TabIndex = 140
        Me.LB_inCaseOfFault.Text = "Fault in case of :"
        '
        'TXT_FaultOutputValue
        '
        Me.TXT_FaultOutputValue.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_FaultOutputValue.Location = New System.Drawing.Point(131, 119)
        Me.TXT_FaultOutputValue.MaxLength = 5
        Me.TXT_FaultOutputValue.Name = "TXT_FaultOutputValue"
        Me.TXT_FaultOutputValue.Size = New System.Drawing.Size(38, 20)
        Me.TXT_FaultOutputValue.TabIndex = 29
        Me.TXT_FaultOutputValue.Text = "22000"
        Me.TXT_FaultOutputValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_FaultOutputValue
        '
        Me.LB_FaultOutputValue.Location = New System.Drawing.Point(6, 120)
        Me.LB_FaultOutputValue.Name = "LB_FaultOutputValue"
        Me.LB_FaultOutputValue.Size = New System.Drawing.Size(119, 20)
        Me.LB_FaultOutputValue.TabIndex = 104
        Me.LB_FaultOutputValue.Text = "Fault output value [µA]"
        Me.LB_FaultOutputValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_Upscale
        '
        Me.LB_Upscale.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LB_Upscale.Location = New System.Drawing.Point(6, 60)
        Me.LB_Upscale.Name = "LB_Upscale"
        Me.LB_Upscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Upscale.TabIndex = 96
        Me.LB_Upscale.Text = "Upscale      : OUT [µA]"
        Me.LB_Upscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OutputHigh
        '
        Me.TXT_OutputHigh.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputHigh.Location = New System.Drawing.Point(131, 59)
        Me.TXT_OutputHigh.MaxLength = 6
        Me.TXT_OutputHigh.Name = "TXT_OutputHigh"
        Me.TXT_OutputHigh.ReadOnly = True
        Me.TXT_OutputHigh.Size = New System.Drawing.Size(38, 20)
        Me.TXT_OutputHigh.TabIndex = 26
        Me.TXT_OutputHigh.Text = "20000"
        Me.TXT_OutputHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Downscale
        '
        Me.LB_Downscale.Location = New System.Drawing.Point(6, 40)
        Me.LB_Downscale.Name = "LB_Downscale"
        Me.LB_Downscale.Size = New System.Drawing.Size(116, 20)
        Me.LB_Downscale.TabIndex = 98
        Me.LB_Downscale.Text = "Downscale : OUT [µA]"
        Me.LB_Downscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OutputLow
        '
        Me.TXT_OutputLow.BackColor = System.Drawing.Color.Silver
        Me.TXT_OutputLow.Location = New System.Drawing.Point(131, 39)
        Me.TXT_OutputLow.MaxLength = 6
        Me.TXT_OutputLow.Name = "TXT_OutputLow"
        Me.TXT_OutputLow.ReadOnly = True
        Me.TXT_OutputLow.Size = New System.Drawing.Size(38, 20)
        Me.TXT_OutputLow.TabIndex = 25
        Me.TXT_OutputLow.Text = "4000"
        Me.TXT_OutputLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Type
        '
        Me.LB_Type.Location = New System.Drawing.Point(6, 20)
        Me.LB_Type.Name = "LB_Type"
        Me.LB_Type.Size = New System.Drawing.Size(116, 20)
        Me.LB_Type.TabIndex = 95
        Me.LB_Type.Text = "Type"
        '
        'CB_Output_Type
        '
        Me.CB_Output_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Output_Type.FormattingEnabled = True
        Me.CB_Output_Type.Items.AddRange(New Object() {"4-20 mA Source", "0-20 mA Source", "Custom  Source"})
        Me.CB_Output_Type.Location = New System.Drawing.Point(131, 14)
        Me.CB_Output_Type.Name = "CB_Output_Type"
        Me.CB_Output_Type.Size = New System.Drawing.Size(120, 21)
        Me.CB_Output_Type.TabIndex = 24
        '
        'PNL_More
        '
        Me.PNL_More.Controls.Add(Me.CBOX_Input4B)
        Me.PNL_More.Controls.Add(Me.CBOX_Input3B)
        Me.PNL_More.Controls.Add(Me.CBOX_Input2B)
        Me.PNL_More.Controls.Add(Me.CBOX_Input1B)
        Me.PNL_More.Controls.Add(Me.RB_Min)
        Me.PNL_More.Controls.Add(Me.RB_Max)
        Me.PNL_More.Controls.Add(Me.RB_Addition)
        Me.PNL_More.Controls.Add(Me.RB_Subtraction)
        Me.PNL_More.Controls.Add(Me.RB_None)
        Me.PNL_More.Controls.Add(Me.BTN_Back)
        Me.PNL_More.Controls.Add(Me.LB_InputB_Selector)
        Me.PNL_More.Controls.Add(Me.LB_Out_operation)
        Me.PNL_More.Controls.Add(Me.CBOX_Input4)
        Me.PNL_More.Controls.Add(Me.CBOX_Input3)
        Me.PNL_More.Controls.Add(Me.CBOX_Input2)
        Me.PNL_More.Controls.Add(Me.LB_InputA_Selector)
        Me.PNL_More.Controls.Add(Me.CBOX_Input1)
        Me.PNL_More.Location = New System.Drawing.Point(7, 14)
        Me.PNL_More.MaximumSize = New System.Drawing.Size(280, 180)
        Me.PNL_More.MinimumSize = New System.Drawing.Size(280, 180)
        Me.PNL_More.Name = "PNL_More"
        Me.PNL_More.Size = New System.Drawing.Size(280, 180)
        Me.PNL_More.TabIndex = 127
        Me.PNL_More.Visible = False
        '
        'CBOX_Input4B
        '
        Me.CBOX_Input4B.AutoSize = True
        Me.CBOX_Input4B.Location = New System.Drawing.Point(211, 131)
        Me.CBOX_Input4B.Name = "CBOX_Input4B"
        Me.CBOX_Input4B.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input4B.TabIndex = 152
        Me.CBOX_Input4B.Text = "Input 4"
        Me.CBOX_Input4B.UseVisualStyleBackColor = True
        '
        'CBOX_Input3B
        '
        Me.CBOX_Input3B.AutoSize = True
        Me.CBOX_Input3B.Location = New System.Drawing.Point(145, 131)
        Me.CBOX_Input3B.Name = "CBOX_Input3B"
        Me.CBOX_Input3B.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input3B.TabIndex = 151
        Me.CBOX_Input3B.Text = "Input 3"
        Me.CBOX_Input3B.UseVisualStyleBackColor = True
        '
        'CBOX_Input2B
        '
        Me.CBOX_Input2B.AutoSize = True
        Me.CBOX_Input2B.Location = New System.Drawing.Point(79, 131)
        Me.CBOX_Input2B.Name = "CBOX_Input2B"
        Me.CBOX_Input2B.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input2B.TabIndex = 150
        Me.CBOX_Input2B.Text = "Input 2"
        Me.CBOX_Input2B.UseVisualStyleBackColor = True
        '
        'CBOX_Input1B
        '
        Me.CBOX_Input1B.AutoSize = True
        Me.CBOX_Input1B.Checked = True
        Me.CBOX_Input1B.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBOX_Input1B.Location = New System.Drawing.Point(13, 131)
        Me.CBOX_Input1B.Name = "CBOX_Input1B"
        Me.CBOX_Input1B.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input1B.TabIndex = 149
        Me.CBOX_Input1B.Text = "Input 1"
        Me.CBOX_Input1B.UseVisualStyleBackColor = True
        '
        'RB_Min
        '
        Me.RB_Min.AutoSize = True
        Me.RB_Min.Location = New System.Drawing.Point(100, 90)
        Me.RB_Min.Name = "RB_Min"
        Me.RB_Min.Size = New System.Drawing.Size(66, 17)
        Me.RB_Min.TabIndex = 148
        Me.RB_Min.Text = "Minimum"
        Me.RB_Min.UseVisualStyleBackColor = True
        '
        'RB_Max
        '
        Me.RB_Max.AutoSize = True
        Me.RB_Max.Location = New System.Drawing.Point(13, 90)
        Me.RB_Max.Name = "RB_Max"
        Me.RB_Max.Size = New System.Drawing.Size(69, 17)
        Me.RB_Max.TabIndex = 147
        Me.RB_Max.Text = "Maximum"
        Me.RB_Max.UseVisualStyleBackColor = True
        '
        'RB_Addition
        '
        Me.RB_Addition.AutoSize = True
        Me.RB_Addition.Location = New System.Drawing.Point(100, 73)
        Me.RB_Addition.Name = "RB_Addition"
        Me.RB_Addition.Size = New System.Drawing.Size(46, 17)
        Me.RB_Addition.TabIndex = 146
        Me.RB_Addition.Text = "Sum"
        Me.RB_Addition.UseVisualStyleBackColor = True
        '
        'RB_Subtraction
        '
        Me.RB_Subtraction.AutoSize = True
        Me.RB_Subtraction.Location = New System.Drawing.Point(13, 73)
        Me.RB_Subtraction.Name = "RB_Subtraction"
        Me.RB_Subtraction.Size = New System.Drawing.Size(79, 17)
        Me.RB_Subtraction.TabIndex = 145
        Me.RB_Subtraction.Text = "Subtraction"
        Me.RB_Subtraction.UseVisualStyleBackColor = True
        '
        'RB_None
        '
        Me.RB_None.AutoSize = True
        Me.RB_None.Checked = True
        Me.RB_None.Location = New System.Drawing.Point(13, 56)
        Me.RB_None.Name = "RB_None"
        Me.RB_None.Size = New System.Drawing.Size(51, 17)
        Me.RB_None.TabIndex = 144
        Me.RB_None.TabStop = True
        Me.RB_None.Text = "None"
        Me.RB_None.UseVisualStyleBackColor = True
        '
        'BTN_Back
        '
        Me.BTN_Back.Location = New System.Drawing.Point(12, 154)
        Me.BTN_Back.Name = "BTN_Back"
        Me.BTN_Back.Size = New System.Drawing.Size(102, 23)
        Me.BTN_Back.TabIndex = 143
        Me.BTN_Back.Text = "Back"
        Me.BTN_Back.UseVisualStyleBackColor = True
        '
        'LB_InputB_Selector
        '
        Me.LB_InputB_Selector.AutoSize = True
        Me.LB_InputB_Selector.Location = New System.Drawing.Point(10, 114)
        Me.LB_InputB_Selector.Name = "LB_InputB_Selector"
        Me.LB_InputB_Selector.Size = New System.Drawing.Size(87, 13)
        Me.LB_InputB_Selector.TabIndex = 139
        Me.LB_InputB_Selector.Text = "Input B selector :"
        Me.LB_InputB_Selector.Visible = False
        '
        'LB_Out_operation
        '
        Me.LB_Out_operation.AutoSize = True
        Me.LB_Out_operation.Location = New System.Drawing.Point(10, 41)
        Me.LB_Out_operation.Name = "LB_Out_operation"
        Me.LB_Out_operation.Size = New System.Drawing.Size(97, 13)
        Me.LB_Out_operation.TabIndex = 132
        Me.LB_Out_operation.Text = "Output operations :"
        '
        'CBOX_Input4
        '
        Me.CBOX_Input4.AutoSize = True
        Me.CBOX_Input4.Location = New System.Drawing.Point(211, 22)
        Me.CBOX_Input4.Name = "CBOX_Input4"
        Me.CBOX_Input4.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input4.TabIndex = 131
        Me.CBOX_Input4.Text = "Input 4"
        Me.CBOX_Input4.UseVisualStyleBackColor = True
        '
        'CBOX_Input3
        '
        Me.CBOX_Input3.AutoSize = True
        Me.CBOX_Input3.Location = New System.Drawing.Point(145, 22)
        Me.CBOX_Input3.Name = "CBOX_Input3"
        Me.CBOX_Input3.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input3.TabIndex = 130
        Me.CBOX_Input3.Text = "Input 3"
        Me.CBOX_Input3.UseVisualStyleBackColor = True
        '
        'CBOX_Input2
        '
        Me.CBOX_Input2.AutoSize = True
        Me.CBOX_Input2.Location = New System.Drawing.Point(79, 22)
        Me.CBOX_Input2.Name = "CBOX_Input2"
        Me.CBOX_Input2.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input2.TabIndex = 129
        Me.CBOX_Input2.Text = "Input 2"
        Me.CBOX_Input2.UseVisualStyleBackColor = True
        '
        'LB_InputA_Selector
        '
        Me.LB_InputA_Selector.AutoSize = True
        Me.LB_InputA_Selector.Location = New System.Drawing.Point(10, 5)
        Me.LB_InputA_Selector.Name = "LB_InputA_Selector"
        Me.LB_InputA_Selector.Size = New System.Drawing.Size(77, 13)
        Me.LB_InputA_Selector.TabIndex = 128
        Me.LB_InputA_Selector.Text = "Input selector :"
        '
        'CBOX_Input1
        '
        Me.CBOX_Input1.AutoSize = True
        Me.CBOX_Input1.Checked = True
        Me.CBOX_Input1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBOX_Input1.Location = New System.Drawing.Point(13, 22)
        Me.CBOX_Input1.Name = "CBOX_Input1"
        Me.CBOX_Input1.Size = New System.Drawing.Size(59, 17)
        Me.CBOX_Input1.TabIndex = 127
        Me.CBOX_Input1.Text = "Input 1"
        Me.CBOX_Input1.UseVisualStyleBackColor = True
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
        Me.Size = New System.Drawing.Size(295, 200)
        Me.GB_Output.ResumeLayout(False)
        Me.GB_Output.PerformLayout()
        Me.PNL_More.ResumeLayout(False)
        Me.PNL_More.PerformLayout()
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
    Friend WithEvents PNL_More As System.Windows.Forms.Panel
    Private WithEvents CBOX_Input4 As System.Windows.Forms.CheckBox
    Private WithEvents CBOX_Input3 As System.Windows.Forms.CheckBox
    Private WithEvents CBOX_Input2 As System.Windows.Forms.CheckBox
    Private WithEvents LB_InputA_Selector As System.Windows.Forms.Label
    Private WithEvents CBOX_Input1 As System.Windows.Forms.CheckBox
    Private WithEvents LB_InputB_Selector As System.Windows.Forms.Label
    Private WithEvents LB_Out_operation As System.Windows.Forms.Label
    Friend WithEvents BT_Adv_settings As System.Windows.Forms.Button
    Friend WithEvents BTN_Back As System.Windows.Forms.Button
    Friend WithEvents RB_None As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Min As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Max As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Addition As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Subtraction As System.Windows.Forms.RadioButton
    Private WithEvents CBOX_Input4B As System.Windows.Forms.CheckBox
    Private WithEvents CBOX_Input3B As System.Windows.Forms.CheckBox
    Private WithEvents CBOX_Input2B As System.Windows.Forms.CheckBox
    Private WithEvents CBOX_Input1B As System.Windows.Forms.CheckBox

End Class
