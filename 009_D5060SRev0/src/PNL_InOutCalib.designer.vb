<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PNL_InOutCalib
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
        Me.GB_Input = New System.Windows.Forms.GroupBox()
        Me.TXT_FREQ_HIGH_MEAS = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT_FREQ_HIGH_FRCD = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BTN_IN_READ = New System.Windows.Forms.Button()
        Me.BTN_IN_WRITE = New System.Windows.Forms.Button()
        Me.TXT_FREQ_LOW_MEAS = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_FREQ_LOW_FRCD = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GB_Output = New System.Windows.Forms.GroupBox()
        Me.BTN_OUT_READ = New System.Windows.Forms.Button()
        Me.TXT_OUT_VLT_HIGH_MEAS = New System.Windows.Forms.TextBox()
        Me.BTN_OUT_WRITE = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_OUT_VLT_HIGH_FRCD = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXT_OUT_VLT_LOW_MEAS = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_OUT_VLT_LOW_FRCD = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXT_OUT_CURR_HIGH_MEAS = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT_OUT_CURR_HIGH_FRCD = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_OUT_CURR_LOW_MEAS = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT_OUT_CURR_LOW_FRCD = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GB_Debug = New System.Windows.Forms.GroupBox()
        Me.BTN_DEBUG_READ = New System.Windows.Forms.Button()
        Me.BTN_DEBUG_WRITE = New System.Windows.Forms.Button()
        Me.TXT_OUT_FRCD_VALUE = New System.Windows.Forms.TextBox()
        Me.CB_FLT_RED_LED = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.RB_ALR_CONTACT_CLOSED = New System.Windows.Forms.RadioButton()
        Me.TXT_SENS_FRCD_VALUE = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.RB_ALR_CONTACT_OPEN = New System.Windows.Forms.RadioButton()
        Me.CB_RED_LED = New System.Windows.Forms.CheckBox()
        Me.CB_YELLOW_LED = New System.Windows.Forms.CheckBox()
        Me.CB_GREEN_LED = New System.Windows.Forms.CheckBox()
        Me.CB_MAIN_SW = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LBL_1 = New System.Windows.Forms.Label()
        Me.TXT_SENS_FREQ_HF = New System.Windows.Forms.TextBox()
        Me.LBL_0 = New System.Windows.Forms.Label()
        Me.TXT_SENS_FREQ_LF = New System.Windows.Forms.TextBox()
        Me.LB_Ch1_Temp = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GB_Input.SuspendLayout()
        Me.GB_Output.SuspendLayout()
        Me.GB_Debug.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.TXT_FREQ_HIGH_MEAS)
        Me.GB_Input.Controls.Add(Me.Label13)
        Me.GB_Input.Controls.Add(Me.TXT_FREQ_HIGH_FRCD)
        Me.GB_Input.Controls.Add(Me.Label14)
        Me.GB_Input.Controls.Add(Me.BTN_IN_READ)
        Me.GB_Input.Controls.Add(Me.BTN_IN_WRITE)
        Me.GB_Input.Controls.Add(Me.TXT_FREQ_LOW_MEAS)
        Me.GB_Input.Controls.Add(Me.Label2)
        Me.GB_Input.Controls.Add(Me.TXT_FREQ_LOW_FRCD)
        Me.GB_Input.Controls.Add(Me.Label1)
        Me.GB_Input.Location = New System.Drawing.Point(2, 4)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(754, 69)
        Me.GB_Input.TabIndex = 78
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Input Calibration "
        '
        'TXT_FREQ_HIGH_MEAS
        '
        Me.TXT_FREQ_HIGH_MEAS.Location = New System.Drawing.Point(478, 41)
        Me.TXT_FREQ_HIGH_MEAS.MaxLength = 8
        Me.TXT_FREQ_HIGH_MEAS.Name = "TXT_FREQ_HIGH_MEAS"
        Me.TXT_FREQ_HIGH_MEAS.Size = New System.Drawing.Size(65, 20)
        Me.TXT_FREQ_HIGH_MEAS.TabIndex = 9
        Me.TXT_FREQ_HIGH_MEAS.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(290, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(184, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Frequency High Measured Value (Hz)"
        '
        'TXT_FREQ_HIGH_FRCD
        '
        Me.TXT_FREQ_HIGH_FRCD.Location = New System.Drawing.Point(209, 41)
        Me.TXT_FREQ_HIGH_FRCD.MaxLength = 8
        Me.TXT_FREQ_HIGH_FRCD.Name = "TXT_FREQ_HIGH_FRCD"
        Me.TXT_FREQ_HIGH_FRCD.Size = New System.Drawing.Size(65, 20)
        Me.TXT_FREQ_HIGH_FRCD.TabIndex = 7
        Me.TXT_FREQ_HIGH_FRCD.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(170, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Frequency High Forced Value (Hz)"
        '
        'BTN_IN_READ
        '
        Me.BTN_IN_READ.Location = New System.Drawing.Point(658, 23)
        Me.BTN_IN_READ.Name = "BTN_IN_READ"
        Me.BTN_IN_READ.Size = New System.Drawing.Size(75, 23)
        Me.BTN_IN_READ.TabIndex = 5
        Me.BTN_IN_READ.Text = "READ"
        Me.BTN_IN_READ.UseVisualStyleBackColor = True
        '
        'BTN_IN_WRITE
        '
        Me.BTN_IN_WRITE.Location = New System.Drawing.Point(559, 23)
        Me.BTN_IN_WRITE.Name = "BTN_IN_WRITE"
        Me.BTN_IN_WRITE.Size = New System.Drawing.Size(75, 23)
        Me.BTN_IN_WRITE.TabIndex = 4
        Me.BTN_IN_WRITE.Text = "WRITE"
        Me.BTN_IN_WRITE.UseVisualStyleBackColor = True
        '
        'TXT_FREQ_LOW_MEAS
        '
        Me.TXT_FREQ_LOW_MEAS.Location = New System.Drawing.Point(478, 15)
        Me.TXT_FREQ_LOW_MEAS.MaxLength = 8
        Me.TXT_FREQ_LOW_MEAS.Name = "TXT_FREQ_LOW_MEAS"
        Me.TXT_FREQ_LOW_MEAS.Size = New System.Drawing.Size(65, 20)
        Me.TXT_FREQ_LOW_MEAS.TabIndex = 3
        Me.TXT_FREQ_LOW_MEAS.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Frequency Low Measured Value (Hz)"
        '
        'TXT_FREQ_LOW_FRCD
        '
        Me.TXT_FREQ_LOW_FRCD.Location = New System.Drawing.Point(209, 15)
        Me.TXT_FREQ_LOW_FRCD.MaxLength = 8
        Me.TXT_FREQ_LOW_FRCD.Name = "TXT_FREQ_LOW_FRCD"
        Me.TXT_FREQ_LOW_FRCD.Size = New System.Drawing.Size(65, 20)
        Me.TXT_FREQ_LOW_FRCD.TabIndex = 1
        Me.TXT_FREQ_LOW_FRCD.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Frequency Low Forced Value (Hz)"
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.BTN_OUT_READ)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_VLT_HIGH_MEAS)
        Me.GB_Output.Controls.Add(Me.BTN_OUT_WRITE)
        Me.GB_Output.Controls.Add(Me.Label7)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_VLT_HIGH_FRCD)
        Me.GB_Output.Controls.Add(Me.Label8)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_VLT_LOW_MEAS)
        Me.GB_Output.Controls.Add(Me.Label9)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_VLT_LOW_FRCD)
        Me.GB_Output.Controls.Add(Me.Label10)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_CURR_HIGH_MEAS)
        Me.GB_Output.Controls.Add(Me.Label5)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_CURR_HIGH_FRCD)
        Me.GB_Output.Controls.Add(Me.Label6)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_CURR_LOW_MEAS)
        Me.GB_Output.Controls.Add(Me.Label3)
        Me.GB_Output.Controls.Add(Me.TXT_OUT_CURR_LOW_FRCD)
        Me.GB_Output.Controls.Add(Me.Label4)
        Me.GB_Output.Location = New System.Drawing.Point(5, 79)
        Me.GB_Output.Name = "GB_Output"
        Me.GB_Output.Size = New System.Drawing.Size(754, 123)
        Me.GB_Output.TabIndex = 79
        Me.GB_Output.TabStop = False
        Me.GB_Output.Text = "Output Calibration "
        '
        'BTN_OUT_READ
        '
        Me.BTN_OUT_READ.Location = New System.Drawing.Point(658, 50)
        Me.BTN_OUT_READ.Name = "BTN_OUT_READ"
        Me.BTN_OUT_READ.Size = New System.Drawing.Size(75, 23)
        Me.BTN_OUT_READ.TabIndex = 7
        Me.BTN_OUT_READ.Text = "READ"
        Me.BTN_OUT_READ.UseVisualStyleBackColor = True
        '
        'TXT_OUT_VLT_HIGH_MEAS
        '
        Me.TXT_OUT_VLT_HIGH_MEAS.Location = New System.Drawing.Point(461, 89)
        Me.TXT_OUT_VLT_HIGH_MEAS.MaxLength = 8
        Me.TXT_OUT_VLT_HIGH_MEAS.Name = "TXT_OUT_VLT_HIGH_MEAS"
        Me.TXT_OUT_VLT_HIGH_MEAS.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_VLT_HIGH_MEAS.TabIndex = 15
        Me.TXT_OUT_VLT_HIGH_MEAS.Text = "0"
        '
        'BTN_OUT_WRITE
        '
        Me.BTN_OUT_WRITE.Location = New System.Drawing.Point(559, 50)
        Me.BTN_OUT_WRITE.Name = "BTN_OUT_WRITE"
        Me.BTN_OUT_WRITE.Size = New System.Drawing.Size(75, 23)
        Me.BTN_OUT_WRITE.TabIndex = 6
        Me.BTN_OUT_WRITE.Text = "WRITE"
        Me.BTN_OUT_WRITE.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(263, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Out Volt. High Measured Value [100 µV]"
        '
        'TXT_OUT_VLT_HIGH_FRCD
        '
        Me.TXT_OUT_VLT_HIGH_FRCD.Location = New System.Drawing.Point(192, 89)
        Me.TXT_OUT_VLT_HIGH_FRCD.MaxLength = 8
        Me.TXT_OUT_VLT_HIGH_FRCD.Name = "TXT_OUT_VLT_HIGH_FRCD"
        Me.TXT_OUT_VLT_HIGH_FRCD.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_VLT_HIGH_FRCD.TabIndex = 13
        Me.TXT_OUT_VLT_HIGH_FRCD.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(182, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Out Volt. High Forced Value [100 µV]"
        '
        'TXT_OUT_VLT_LOW_MEAS
        '
        Me.TXT_OUT_VLT_LOW_MEAS.Location = New System.Drawing.Point(461, 64)
        Me.TXT_OUT_VLT_LOW_MEAS.MaxLength = 8
        Me.TXT_OUT_VLT_LOW_MEAS.Name = "TXT_OUT_VLT_LOW_MEAS"
        Me.TXT_OUT_VLT_LOW_MEAS.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_VLT_LOW_MEAS.TabIndex = 11
        Me.TXT_OUT_VLT_LOW_MEAS.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(263, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(194, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Out Volt. Low Measured Value [100 µV]"
        '
        'TXT_OUT_VLT_LOW_FRCD
        '
        Me.TXT_OUT_VLT_LOW_FRCD.Location = New System.Drawing.Point(192, 64)
        Me.TXT_OUT_VLT_LOW_FRCD.MaxLength = 8
        Me.TXT_OUT_VLT_LOW_FRCD.Name = "TXT_OUT_VLT_LOW_FRCD"
        Me.TXT_OUT_VLT_LOW_FRCD.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_VLT_LOW_FRCD.TabIndex = 9
        Me.TXT_OUT_VLT_LOW_FRCD.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(180, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Out Volt. Low Forced Value [100 µV]"
        '
        'TXT_OUT_CURR_HIGH_MEAS
        '
        Me.TXT_OUT_CURR_HIGH_MEAS.Location = New System.Drawing.Point(461, 39)
        Me.TXT_OUT_CURR_HIGH_MEAS.MaxLength = 8
        Me.TXT_OUT_CURR_HIGH_MEAS.Name = "TXT_OUT_CURR_HIGH_MEAS"
        Me.TXT_OUT_CURR_HIGH_MEAS.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_CURR_HIGH_MEAS.TabIndex = 7
        Me.TXT_OUT_CURR_HIGH_MEAS.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(263, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Out Curr. High Measued Value [100 nA]"
        '
        'TXT_OUT_CURR_HIGH_FRCD
        '
        Me.TXT_OUT_CURR_HIGH_FRCD.Location = New System.Drawing.Point(192, 39)
        Me.TXT_OUT_CURR_HIGH_FRCD.MaxLength = 8
        Me.TXT_OUT_CURR_HIGH_FRCD.Name = "TXT_OUT_CURR_HIGH_FRCD"
        Me.TXT_OUT_CURR_HIGH_FRCD.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_CURR_HIGH_FRCD.TabIndex = 5
        Me.TXT_OUT_CURR_HIGH_FRCD.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Out Curr. High Forced Value [100 nA]"
        '
        'TXT_OUT_CURR_LOW_MEAS
        '
        Me.TXT_OUT_CURR_LOW_MEAS.Location = New System.Drawing.Point(461, 14)
        Me.TXT_OUT_CURR_LOW_MEAS.MaxLength = 8
        Me.TXT_OUT_CURR_LOW_MEAS.Name = "TXT_OUT_CURR_LOW_MEAS"
        Me.TXT_OUT_CURR_LOW_MEAS.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_CURR_LOW_MEAS.TabIndex = 3
        Me.TXT_OUT_CURR_LOW_MEAS.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(263, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Out Curr. Low Measued Value [100 nA]"
        '
        'TXT_OUT_CURR_LOW_FRCD
        '
        Me.TXT_OUT_CURR_LOW_FRCD.Location = New System.Drawing.Point(192, 14)
        Me.TXT_OUT_CURR_LOW_FRCD.MaxLength = 8
        Me.TXT_OUT_CURR_LOW_FRCD.Name = "TXT_OUT_CURR_LOW_FRCD"
        Me.TXT_OUT_CURR_LOW_FRCD.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_CURR_LOW_FRCD.TabIndex = 1
        Me.TXT_OUT_CURR_LOW_FRCD.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Out Curr. Low Forced Value [100 nA]"
        '
        'GB_Debug
        '
        Me.GB_Debug.Controls.Add(Me.BTN_DEBUG_READ)
        Me.GB_Debug.Controls.Add(Me.BTN_DEBUG_WRITE)
        Me.GB_Debug.Controls.Add(Me.TXT_OUT_FRCD_VALUE)
        Me.GB_Debug.Controls.Add(Me.CB_FLT_RED_LED)
        Me.GB_Debug.Controls.Add(Me.Label11)
        Me.GB_Debug.Controls.Add(Me.RB_ALR_CONTACT_CLOSED)
        Me.GB_Debug.Controls.Add(Me.TXT_SENS_FRCD_VALUE)
        Me.GB_Debug.Controls.Add(Me.Label12)
        Me.GB_Debug.Controls.Add(Me.RB_ALR_CONTACT_OPEN)
        Me.GB_Debug.Controls.Add(Me.CB_RED_LED)
        Me.GB_Debug.Controls.Add(Me.CB_YELLOW_LED)
        Me.GB_Debug.Controls.Add(Me.CB_GREEN_LED)
        Me.GB_Debug.Controls.Add(Me.CB_MAIN_SW)
        Me.GB_Debug.Location = New System.Drawing.Point(5, 208)
        Me.GB_Debug.Name = "GB_Debug"
        Me.GB_Debug.Size = New System.Drawing.Size(754, 188)
        Me.GB_Debug.TabIndex = 80
        Me.GB_Debug.TabStop = False
        Me.GB_Debug.Text = "Debug"
        '
        'BTN_DEBUG_READ
        '
        Me.BTN_DEBUG_READ.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BTN_DEBUG_READ.Location = New System.Drawing.Point(3, 139)
        Me.BTN_DEBUG_READ.Name = "BTN_DEBUG_READ"
        Me.BTN_DEBUG_READ.Size = New System.Drawing.Size(748, 23)
        Me.BTN_DEBUG_READ.TabIndex = 9
        Me.BTN_DEBUG_READ.Text = "READ"
        Me.BTN_DEBUG_READ.UseVisualStyleBackColor = True
        '
        'BTN_DEBUG_WRITE
        '
        Me.BTN_DEBUG_WRITE.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BTN_DEBUG_WRITE.Location = New System.Drawing.Point(3, 162)
        Me.BTN_DEBUG_WRITE.Name = "BTN_DEBUG_WRITE"
        Me.BTN_DEBUG_WRITE.Size = New System.Drawing.Size(748, 23)
        Me.BTN_DEBUG_WRITE.TabIndex = 8
        Me.BTN_DEBUG_WRITE.Text = "WRITE "
        Me.BTN_DEBUG_WRITE.UseVisualStyleBackColor = True
        '
        'TXT_OUT_FRCD_VALUE
        '
        Me.TXT_OUT_FRCD_VALUE.Location = New System.Drawing.Point(210, 108)
        Me.TXT_OUT_FRCD_VALUE.MaxLength = 8
        Me.TXT_OUT_FRCD_VALUE.Name = "TXT_OUT_FRCD_VALUE"
        Me.TXT_OUT_FRCD_VALUE.Size = New System.Drawing.Size(65, 20)
        Me.TXT_OUT_FRCD_VALUE.TabIndex = 7
        Me.TXT_OUT_FRCD_VALUE.Text = "0"
        '
        'CB_FLT_RED_LED
        '
        Me.CB_FLT_RED_LED.AutoSize = True
        Me.CB_FLT_RED_LED.Location = New System.Drawing.Point(407, 39)
        Me.CB_FLT_RED_LED.Name = "CB_FLT_RED_LED"
        Me.CB_FLT_RED_LED.Size = New System.Drawing.Size(229, 17)
        Me.CB_FLT_RED_LED.TabIndex = 6
        Me.CB_FLT_RED_LED.Text = "FLT (Cumulative Fault) Red LED Command"
        Me.CB_FLT_RED_LED.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(188, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Output Forced Value (100 nA, 100 μV)"
        '
        'RB_ALR_CONTACT_CLOSED
        '
        Me.RB_ALR_CONTACT_CLOSED.AutoSize = True
        Me.RB_ALR_CONTACT_CLOSED.Checked = True
        Me.RB_ALR_CONTACT_CLOSED.Location = New System.Drawing.Point(192, 62)
        Me.RB_ALR_CONTACT_CLOSED.Name = "RB_ALR_CONTACT_CLOSED"
        Me.RB_ALR_CONTACT_CLOSED.Size = New System.Drawing.Size(154, 17)
        Me.RB_ALR_CONTACT_CLOSED.TabIndex = 5
        Me.RB_ALR_CONTACT_CLOSED.TabStop = True
        Me.RB_ALR_CONTACT_CLOSED.Text = "ALR Output Contact OPEN"
        Me.RB_ALR_CONTACT_CLOSED.UseVisualStyleBackColor = True
        '
        'TXT_SENS_FRCD_VALUE
        '
        Me.TXT_SENS_FRCD_VALUE.Location = New System.Drawing.Point(210, 82)
        Me.TXT_SENS_FRCD_VALUE.MaxLength = 8
        Me.TXT_SENS_FRCD_VALUE.Name = "TXT_SENS_FRCD_VALUE"
        Me.TXT_SENS_FRCD_VALUE.Size = New System.Drawing.Size(65, 20)
        Me.TXT_SENS_FRCD_VALUE.TabIndex = 5
        Me.TXT_SENS_FRCD_VALUE.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 87)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(198, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Sensor Forced Value (div = 1/50000 FS)"
        '
        'RB_ALR_CONTACT_OPEN
        '
        Me.RB_ALR_CONTACT_OPEN.AutoSize = True
        Me.RB_ALR_CONTACT_OPEN.Location = New System.Drawing.Point(5, 62)
        Me.RB_ALR_CONTACT_OPEN.Name = "RB_ALR_CONTACT_OPEN"
        Me.RB_ALR_CONTACT_OPEN.Size = New System.Drawing.Size(167, 17)
        Me.RB_ALR_CONTACT_OPEN.TabIndex = 4
        Me.RB_ALR_CONTACT_OPEN.Text = "ALR Output Contact CLOSED"
        Me.RB_ALR_CONTACT_OPEN.UseVisualStyleBackColor = True
        '
        'CB_RED_LED
        '
        Me.CB_RED_LED.AutoSize = True
        Me.CB_RED_LED.Location = New System.Drawing.Point(280, 39)
        Me.CB_RED_LED.Name = "CB_RED_LED"
        Me.CB_RED_LED.Size = New System.Drawing.Size(120, 17)
        Me.CB_RED_LED.TabIndex = 3
        Me.CB_RED_LED.Text = "Red LED Command"
        Me.CB_RED_LED.UseVisualStyleBackColor = True
        '
        'CB_YELLOW_LED
        '
        Me.CB_YELLOW_LED.AutoSize = True
        Me.CB_YELLOW_LED.Location = New System.Drawing.Point(142, 39)
        Me.CB_YELLOW_LED.Name = "CB_YELLOW_LED"
        Me.CB_YELLOW_LED.Size = New System.Drawing.Size(131, 17)
        Me.CB_YELLOW_LED.TabIndex = 2
        Me.CB_YELLOW_LED.Text = "Yellow LED Command"
        Me.CB_YELLOW_LED.UseVisualStyleBackColor = True
        '
        'CB_GREEN_LED
        '
        Me.CB_GREEN_LED.AutoSize = True
        Me.CB_GREEN_LED.Location = New System.Drawing.Point(6, 39)
        Me.CB_GREEN_LED.Name = "CB_GREEN_LED"
        Me.CB_GREEN_LED.Size = New System.Drawing.Size(129, 17)
        Me.CB_GREEN_LED.TabIndex = 1
        Me.CB_GREEN_LED.Text = "Green LED Command"
        Me.CB_GREEN_LED.UseVisualStyleBackColor = True
        '
        'CB_MAIN_SW
        '
        Me.CB_MAIN_SW.AutoSize = True
        Me.CB_MAIN_SW.Location = New System.Drawing.Point(6, 16)
        Me.CB_MAIN_SW.Name = "CB_MAIN_SW"
        Me.CB_MAIN_SW.Size = New System.Drawing.Size(119, 17)
        Me.CB_MAIN_SW.TabIndex = 0
        Me.CB_MAIN_SW.Text = "Debug Main Switch"
        Me.CB_MAIN_SW.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(311, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 127
        Me.Label15.Text = "[Div]"
        '
        'LBL_1
        '
        Me.LBL_1.Location = New System.Drawing.Point(499, 14)
        Me.LBL_1.Name = "LBL_1"
        Me.LBL_1.Size = New System.Drawing.Size(167, 20)
        Me.LBL_1.TabIndex = 124
        Me.LBL_1.Text = "Input Sensor Frequency HF"
        Me.LBL_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_SENS_FREQ_HF
        '
        Me.TXT_SENS_FREQ_HF.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_SENS_FREQ_HF.Enabled = False
        Me.TXT_SENS_FREQ_HF.Location = New System.Drawing.Point(408, 14)
        Me.TXT_SENS_FREQ_HF.Name = "TXT_SENS_FREQ_HF"
        Me.TXT_SENS_FREQ_HF.ReadOnly = True
        Me.TXT_SENS_FREQ_HF.Size = New System.Drawing.Size(85, 20)
        Me.TXT_SENS_FREQ_HF.TabIndex = 125
        Me.TXT_SENS_FREQ_HF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_0
        '
        Me.LBL_0.Location = New System.Drawing.Point(172, 14)
        Me.LBL_0.Name = "LBL_0"
        Me.LBL_0.Size = New System.Drawing.Size(136, 20)
        Me.LBL_0.TabIndex = 122
        Me.LBL_0.Text = "Input Sensor Frequency LF"
        Me.LBL_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_SENS_FREQ_LF
        '
        Me.TXT_SENS_FREQ_LF.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_SENS_FREQ_LF.Enabled = False
        Me.TXT_SENS_FREQ_LF.Location = New System.Drawing.Point(81, 14)
        Me.TXT_SENS_FREQ_LF.Name = "TXT_SENS_FREQ_LF"
        Me.TXT_SENS_FREQ_LF.ReadOnly = True
        Me.TXT_SENS_FREQ_LF.Size = New System.Drawing.Size(85, 20)
        Me.TXT_SENS_FREQ_LF.TabIndex = 123
        Me.TXT_SENS_FREQ_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Ch1_Temp
        '
        Me.LB_Ch1_Temp.AutoSize = True
        Me.LB_Ch1_Temp.Location = New System.Drawing.Point(640, 17)
        Me.LB_Ch1_Temp.Name = "LB_Ch1_Temp"
        Me.LB_Ch1_Temp.Size = New System.Drawing.Size(29, 13)
        Me.LB_Ch1_Temp.TabIndex = 126
        Me.LB_Ch1_Temp.Text = "[Div]"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TXT_SENS_FREQ_LF)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.LB_Ch1_Temp)
        Me.GroupBox1.Controls.Add(Me.LBL_1)
        Me.GroupBox1.Controls.Add(Me.LBL_0)
        Me.GroupBox1.Controls.Add(Me.TXT_SENS_FREQ_HF)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 403)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(751, 49)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Input monitor"
        '
        'PNL_InOutCalib
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB_Debug)
        Me.Controls.Add(Me.GB_Output)
        Me.Controls.Add(Me.GB_Input)
        Me.MaximumSize = New System.Drawing.Size(760, 460)
        Me.MinimumSize = New System.Drawing.Size(760, 460)
        Me.Name = "PNL_InOutCalib"
        Me.Size = New System.Drawing.Size(760, 460)
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Input.PerformLayout()
        Me.GB_Output.ResumeLayout(False)
        Me.GB_Output.PerformLayout()
        Me.GB_Debug.ResumeLayout(False)
        Me.GB_Debug.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Input As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_FREQ_LOW_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXT_FREQ_LOW_FRCD As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GB_Output As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_OUT_VLT_HIGH_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_VLT_HIGH_FRCD As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_VLT_LOW_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_VLT_LOW_FRCD As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_CURR_HIGH_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_CURR_HIGH_FRCD As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_CURR_LOW_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TXT_OUT_CURR_LOW_FRCD As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GB_Debug As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_OUT_FRCD_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents CB_FLT_RED_LED As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents RB_ALR_CONTACT_CLOSED As System.Windows.Forms.RadioButton
    Friend WithEvents TXT_SENS_FRCD_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RB_ALR_CONTACT_OPEN As System.Windows.Forms.RadioButton
    Friend WithEvents CB_RED_LED As System.Windows.Forms.CheckBox
    Friend WithEvents CB_YELLOW_LED As System.Windows.Forms.CheckBox
    Friend WithEvents CB_GREEN_LED As System.Windows.Forms.CheckBox
    Friend WithEvents CB_MAIN_SW As System.Windows.Forms.CheckBox
    Friend WithEvents BTN_DEBUG_WRITE As System.Windows.Forms.Button
    Friend WithEvents BTN_DEBUG_READ As System.Windows.Forms.Button
    Friend WithEvents BTN_IN_READ As System.Windows.Forms.Button
    Friend WithEvents BTN_IN_WRITE As System.Windows.Forms.Button
    Friend WithEvents BTN_OUT_READ As System.Windows.Forms.Button
    Friend WithEvents BTN_OUT_WRITE As System.Windows.Forms.Button
    Friend WithEvents TXT_FREQ_HIGH_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TXT_FREQ_HIGH_FRCD As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LBL_1 As System.Windows.Forms.Label
    Public WithEvents TXT_SENS_FREQ_HF As System.Windows.Forms.TextBox
    Friend WithEvents LBL_0 As System.Windows.Forms.Label
    Public WithEvents TXT_SENS_FREQ_LF As System.Windows.Forms.TextBox
    Friend WithEvents LB_Ch1_Temp As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
