<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Input_Debug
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
        Me.GB_IN1_Calib = New System.Windows.Forms.GroupBox()
        Me.GB_RES_STD = New System.Windows.Forms.GroupBox()
        Me.lbl_Measured_High_Rtd_A = New System.Windows.Forms.Label()
        Me.TXT_IN1_RES_STD_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN1_RES_STD_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.lbl_Measured_Low_rtd_A = New System.Windows.Forms.Label()
        Me.TXT_IN1_RES_STD_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_High_Rtd_A = New System.Windows.Forms.Label()
        Me.TXT_IN1_RES_STD_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_Low_rtd_A = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GB_Out_Debug_Out1 = New System.Windows.Forms.GroupBox()
        Me.BTN_In1_Forced = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_IN1_VIRTUAL_VALUE = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_Value_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Forced_In1 = New System.Windows.Forms.TextBox()
        Me.CBOX_In1_Switch = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BT_In_StoreCalib = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTN_In2_Forced = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VIRTUAL_VALUE = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT_Forced_In2 = New System.Windows.Forms.TextBox()
        Me.CBOX_In2_Switch = New System.Windows.Forms.CheckBox()
        Me.GB_IN2_Calib = New System.Windows.Forms.GroupBox()
        Me.BTN_DAMPCH2_10 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXT_IN2_RES_STD_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN2_RES_STD_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT_IN2_RES_STD_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TXT_IN2_RES_STD_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BTN_DAMPCH2_0 = New System.Windows.Forms.Button()
        Me.BT_Out_StoreCalib = New System.Windows.Forms.Button()
        Me.GB_OUT2_DEBUG_CAL = New System.Windows.Forms.GroupBox()
        Me.GB_Out_Debug_Out2 = New System.Windows.Forms.GroupBox()
        Me.BTN_Out2_Forced = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Forced_Value_Out2 = New System.Windows.Forms.Label()
        Me.TXT__VirtualOut2 = New System.Windows.Forms.TextBox()
        Me.TXT_Forced_Out2 = New System.Windows.Forms.TextBox()
        Me.CBOX_Out2_Switch = New System.Windows.Forms.CheckBox()
        Me.GB_Out_Out2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_Meas_High_Out2 = New System.Windows.Forms.TextBox()
        Me.TXT_Exp_High_Out2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_Out_Meas_Low_Out2 = New System.Windows.Forms.Label()
        Me.TXT_Meas_Low_Out2 = New System.Windows.Forms.TextBox()
        Me.TXT_Exp_Low_Out2 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Forced_Low_Out2 = New System.Windows.Forms.Label()
        Me.GB_OUT1_DEBUG_CAL = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BTN_Out1_Forced = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT__VirtualOut1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_Forced_Out1 = New System.Windows.Forms.TextBox()
        Me.CBOX_Out1_Switch = New System.Windows.Forms.CheckBox()
        Me.GB_Out_Out1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_Meas_High_Out1 = New System.Windows.Forms.TextBox()
        Me.TXT_Exp_High_Out1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_Out_Meas_Low_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Meas_Low_Out1 = New System.Windows.Forms.TextBox()
        Me.TXT_Exp_Low_Out1 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Forced_Low_Out1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXT_IN1_RES_EXT_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN1_RES_EXT_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TXT_IN1_RES_EXT_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TXT_IN1_RES_EXT_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TXT_IN2_RES_EXT_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN2_RES_EXT_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TXT_IN2_RES_EXT_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TXT_IN2_RES_EXT_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GB_IN1_Calib.SuspendLayout()
        Me.GB_RES_STD.SuspendLayout()
        Me.GB_Out_Debug_Out1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GB_IN2_Calib.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GB_OUT2_DEBUG_CAL.SuspendLayout()
        Me.GB_Out_Debug_Out2.SuspendLayout()
        Me.GB_Out_Out2.SuspendLayout()
        Me.GB_OUT1_DEBUG_CAL.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GB_Out_Out1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_IN1_Calib
        '
        Me.GB_IN1_Calib.Controls.Add(Me.GroupBox2)
        Me.GB_IN1_Calib.Controls.Add(Me.GB_RES_STD)
        Me.GB_IN1_Calib.Controls.Add(Me.Button1)
        Me.GB_IN1_Calib.Controls.Add(Me.GB_Out_Debug_Out1)
        Me.GB_IN1_Calib.Controls.Add(Me.Button2)
        Me.GB_IN1_Calib.Location = New System.Drawing.Point(45, 3)
        Me.GB_IN1_Calib.Name = "GB_IN1_Calib"
        Me.GB_IN1_Calib.Size = New System.Drawing.Size(320, 238)
        Me.GB_IN1_Calib.TabIndex = 77
        Me.GB_IN1_Calib.TabStop = False
        Me.GB_IN1_Calib.Text = "Channel 1 Input calibration parameters."
        '
        'GB_RES_STD
        '
        Me.GB_RES_STD.Controls.Add(Me.lbl_Measured_High_Rtd_A)
        Me.GB_RES_STD.Controls.Add(Me.TXT_IN1_RES_STD_MEAS_HIGH)
        Me.GB_RES_STD.Controls.Add(Me.TXT_IN1_RES_STD_EXP_HIGH)
        Me.GB_RES_STD.Controls.Add(Me.lbl_Measured_Low_rtd_A)
        Me.GB_RES_STD.Controls.Add(Me.TXT_IN1_RES_STD_MEAS_LOW)
        Me.GB_RES_STD.Controls.Add(Me.lbl_Forced_High_Rtd_A)
        Me.GB_RES_STD.Controls.Add(Me.TXT_IN1_RES_STD_EXP_LOW)
        Me.GB_RES_STD.Controls.Add(Me.lbl_Forced_Low_rtd_A)
        Me.GB_RES_STD.Location = New System.Drawing.Point(8, 18)
        Me.GB_RES_STD.Name = "GB_RES_STD"
        Me.GB_RES_STD.Size = New System.Drawing.Size(306, 60)
        Me.GB_RES_STD.TabIndex = 70
        Me.GB_RES_STD.TabStop = False
        Me.GB_RES_STD.Text = "Resistance [Standard range]"
        '
        'lbl_Measured_High_Rtd_A
        '
        Me.lbl_Measured_High_Rtd_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Measured_High_Rtd_A.Location = New System.Drawing.Point(154, 35)
        Me.lbl_Measured_High_Rtd_A.Name = "lbl_Measured_High_Rtd_A"
        Me.lbl_Measured_High_Rtd_A.Size = New System.Drawing.Size(87, 20)
        Me.lbl_Measured_High_Rtd_A.TabIndex = 41
        Me.lbl_Measured_High_Rtd_A.Text = "Meas. High [Ω]"
        Me.lbl_Measured_High_Rtd_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_RES_STD_MEAS_HIGH
        '
        Me.TXT_IN1_RES_STD_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_RES_STD_MEAS_HIGH.Location = New System.Drawing.Point(243, 35)
        Me.TXT_IN1_RES_STD_MEAS_HIGH.Name = "TXT_IN1_RES_STD_MEAS_HIGH"
        Me.TXT_IN1_RES_STD_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_STD_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN1_RES_STD_MEAS_HIGH.Text = "400.000"
        Me.TXT_IN1_RES_STD_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN1_RES_STD_EXP_HIGH
        '
        Me.TXT_IN1_RES_STD_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_RES_STD_EXP_HIGH.Location = New System.Drawing.Point(95, 35)
        Me.TXT_IN1_RES_STD_EXP_HIGH.Name = "TXT_IN1_RES_STD_EXP_HIGH"
        Me.TXT_IN1_RES_STD_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_STD_EXP_HIGH.TabIndex = 38
        Me.TXT_IN1_RES_STD_EXP_HIGH.Text = "400.000"
        Me.TXT_IN1_RES_STD_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Measured_Low_rtd_A
        '
        Me.lbl_Measured_Low_rtd_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Measured_Low_rtd_A.Location = New System.Drawing.Point(153, 12)
        Me.lbl_Measured_Low_rtd_A.Name = "lbl_Measured_Low_rtd_A"
        Me.lbl_Measured_Low_rtd_A.Size = New System.Drawing.Size(87, 20)
        Me.lbl_Measured_Low_rtd_A.TabIndex = 37
        Me.lbl_Measured_Low_rtd_A.Text = "Meas. Low [Ω]"
        Me.lbl_Measured_Low_rtd_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_RES_STD_MEAS_LOW
        '
        Me.TXT_IN1_RES_STD_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_RES_STD_MEAS_LOW.Location = New System.Drawing.Point(243, 12)
        Me.TXT_IN1_RES_STD_MEAS_LOW.Name = "TXT_IN1_RES_STD_MEAS_LOW"
        Me.TXT_IN1_RES_STD_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_STD_MEAS_LOW.TabIndex = 34
        Me.TXT_IN1_RES_STD_MEAS_LOW.Text = "100.000"
        Me.TXT_IN1_RES_STD_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Forced_High_Rtd_A
        '
        Me.lbl_Forced_High_Rtd_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Forced_High_Rtd_A.Location = New System.Drawing.Point(8, 35)
        Me.lbl_Forced_High_Rtd_A.Name = "lbl_Forced_High_Rtd_A"
        Me.lbl_Forced_High_Rtd_A.Size = New System.Drawing.Size(87, 20)
        Me.lbl_Forced_High_Rtd_A.TabIndex = 39
        Me.lbl_Forced_High_Rtd_A.Text = "Exp. High [Ω]"
        Me.lbl_Forced_High_Rtd_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_RES_STD_EXP_LOW
        '
        Me.TXT_IN1_RES_STD_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_RES_STD_EXP_LOW.Location = New System.Drawing.Point(95, 11)
        Me.TXT_IN1_RES_STD_EXP_LOW.Name = "TXT_IN1_RES_STD_EXP_LOW"
        Me.TXT_IN1_RES_STD_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_STD_EXP_LOW.TabIndex = 35
        Me.TXT_IN1_RES_STD_EXP_LOW.Text = "100.000"
        Me.TXT_IN1_RES_STD_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Forced_Low_rtd_A
        '
        Me.lbl_Forced_Low_rtd_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Forced_Low_rtd_A.Location = New System.Drawing.Point(8, 12)
        Me.lbl_Forced_Low_rtd_A.Name = "lbl_Forced_Low_rtd_A"
        Me.lbl_Forced_Low_rtd_A.Size = New System.Drawing.Size(87, 20)
        Me.lbl_Forced_Low_rtd_A.TabIndex = 36
        Me.lbl_Forced_Low_rtd_A.Text = "Exp. Low [Ω]"
        Me.lbl_Forced_Low_rtd_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(189, 208)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 23)
        Me.Button1.TabIndex = 93
        Me.Button1.Text = "DAMP CH1 5"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GB_Out_Debug_Out1
        '
        Me.GB_Out_Debug_Out1.Controls.Add(Me.BTN_In1_Forced)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.Label1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.TXT_IN1_VIRTUAL_VALUE)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.lbl_Forced_Value_Out1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.TXT_Forced_In1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.CBOX_In1_Switch)
        Me.GB_Out_Debug_Out1.Location = New System.Drawing.Point(7, 142)
        Me.GB_Out_Debug_Out1.Name = "GB_Out_Debug_Out1"
        Me.GB_Out_Debug_Out1.Size = New System.Drawing.Size(306, 63)
        Me.GB_Out_Debug_Out1.TabIndex = 74
        Me.GB_Out_Debug_Out1.TabStop = False
        Me.GB_Out_Debug_Out1.Text = "Debug"
        '
        'BTN_In1_Forced
        '
        Me.BTN_In1_Forced.Location = New System.Drawing.Point(16, 37)
        Me.BTN_In1_Forced.Name = "BTN_In1_Forced"
        Me.BTN_In1_Forced.Size = New System.Drawing.Size(75, 23)
        Me.BTN_In1_Forced.TabIndex = 51
        Me.BTN_In1_Forced.Text = "Forced"
        Me.BTN_In1_Forced.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(208, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Virtual value [mΩ]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VIRTUAL_VALUE
        '
        Me.TXT_IN1_VIRTUAL_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_VIRTUAL_VALUE.Enabled = False
        Me.TXT_IN1_VIRTUAL_VALUE.Location = New System.Drawing.Point(117, 40)
        Me.TXT_IN1_VIRTUAL_VALUE.Name = "TXT_IN1_VIRTUAL_VALUE"
        Me.TXT_IN1_VIRTUAL_VALUE.ReadOnly = True
        Me.TXT_IN1_VIRTUAL_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN1_VIRTUAL_VALUE.TabIndex = 50
        Me.TXT_IN1_VIRTUAL_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Forced_Value_Out1
        '
        Me.lbl_Forced_Value_Out1.Location = New System.Drawing.Point(208, 16)
        Me.lbl_Forced_Value_Out1.Name = "lbl_Forced_Value_Out1"
        Me.lbl_Forced_Value_Out1.Size = New System.Drawing.Size(98, 20)
        Me.lbl_Forced_Value_Out1.TabIndex = 47
        Me.lbl_Forced_Value_Out1.Text = "Forced value [mΩ]"
        Me.lbl_Forced_Value_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Forced_In1
        '
        Me.TXT_Forced_In1.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Forced_In1.Location = New System.Drawing.Point(117, 17)
        Me.TXT_Forced_In1.Name = "TXT_Forced_In1"
        Me.TXT_Forced_In1.Size = New System.Drawing.Size(85, 20)
        Me.TXT_Forced_In1.TabIndex = 48
        Me.TXT_Forced_In1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBOX_In1_Switch
        '
        Me.CBOX_In1_Switch.AutoSize = True
        Me.CBOX_In1_Switch.Location = New System.Drawing.Point(18, 17)
        Me.CBOX_In1_Switch.Name = "CBOX_In1_Switch"
        Me.CBOX_In1_Switch.Size = New System.Drawing.Size(89, 17)
        Me.CBOX_In1_Switch.TabIndex = 46
        Me.CBOX_In1_Switch.Text = "Input1 switch"
        Me.CBOX_In1_Switch.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(7, 208)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(125, 23)
        Me.Button2.TabIndex = 91
        Me.Button2.Text = "DAMP CH1 0"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'BT_In_StoreCalib
        '
        Me.BT_In_StoreCalib.Location = New System.Drawing.Point(326, 247)
        Me.BT_In_StoreCalib.Name = "BT_In_StoreCalib"
        Me.BT_In_StoreCalib.Size = New System.Drawing.Size(125, 30)
        Me.BT_In_StoreCalib.TabIndex = 82
        Me.BT_In_StoreCalib.Text = "Input Eeprom store"
        Me.BT_In_StoreCalib.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BTN_In2_Forced)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TXT_IN2_VIRTUAL_VALUE)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TXT_Forced_In2)
        Me.GroupBox1.Controls.Add(Me.CBOX_In2_Switch)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(306, 63)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Debug"
        '
        'BTN_In2_Forced
        '
        Me.BTN_In2_Forced.Location = New System.Drawing.Point(16, 37)
        Me.BTN_In2_Forced.Name = "BTN_In2_Forced"
        Me.BTN_In2_Forced.Size = New System.Drawing.Size(75, 23)
        Me.BTN_In2_Forced.TabIndex = 51
        Me.BTN_In2_Forced.Text = "Forced"
        Me.BTN_In2_Forced.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(208, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Virtual value [mΩ]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VIRTUAL_VALUE
        '
        Me.TXT_IN2_VIRTUAL_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_VIRTUAL_VALUE.Enabled = False
        Me.TXT_IN2_VIRTUAL_VALUE.Location = New System.Drawing.Point(117, 40)
        Me.TXT_IN2_VIRTUAL_VALUE.Name = "TXT_IN2_VIRTUAL_VALUE"
        Me.TXT_IN2_VIRTUAL_VALUE.ReadOnly = True
        Me.TXT_IN2_VIRTUAL_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN2_VIRTUAL_VALUE.TabIndex = 50
        Me.TXT_IN2_VIRTUAL_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(208, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 20)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Forced value [mΩ]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Forced_In2
        '
        Me.TXT_Forced_In2.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Forced_In2.Location = New System.Drawing.Point(117, 17)
        Me.TXT_Forced_In2.Name = "TXT_Forced_In2"
        Me.TXT_Forced_In2.Size = New System.Drawing.Size(85, 20)
        Me.TXT_Forced_In2.TabIndex = 48
        Me.TXT_Forced_In2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBOX_In2_Switch
        '
        Me.CBOX_In2_Switch.AutoSize = True
        Me.CBOX_In2_Switch.Location = New System.Drawing.Point(18, 17)
        Me.CBOX_In2_Switch.Name = "CBOX_In2_Switch"
        Me.CBOX_In2_Switch.Size = New System.Drawing.Size(89, 17)
        Me.CBOX_In2_Switch.TabIndex = 46
        Me.CBOX_In2_Switch.Text = "Input2 switch"
        Me.CBOX_In2_Switch.UseVisualStyleBackColor = True
        '
        'GB_IN2_Calib
        '
        Me.GB_IN2_Calib.Controls.Add(Me.GroupBox4)
        Me.GB_IN2_Calib.Controls.Add(Me.BTN_DAMPCH2_10)
        Me.GB_IN2_Calib.Controls.Add(Me.GroupBox5)
        Me.GB_IN2_Calib.Controls.Add(Me.BTN_DAMPCH2_0)
        Me.GB_IN2_Calib.Controls.Add(Me.GroupBox1)
        Me.GB_IN2_Calib.Location = New System.Drawing.Point(411, 3)
        Me.GB_IN2_Calib.Name = "GB_IN2_Calib"
        Me.GB_IN2_Calib.Size = New System.Drawing.Size(320, 238)
        Me.GB_IN2_Calib.TabIndex = 78
        Me.GB_IN2_Calib.TabStop = False
        Me.GB_IN2_Calib.Text = "Channel 2 Input calibration parameters."
        '
        'BTN_DAMPCH2_10
        '
        Me.BTN_DAMPCH2_10.Location = New System.Drawing.Point(189, 209)
        Me.BTN_DAMPCH2_10.Name = "BTN_DAMPCH2_10"
        Me.BTN_DAMPCH2_10.Size = New System.Drawing.Size(125, 23)
        Me.BTN_DAMPCH2_10.TabIndex = 94
        Me.BTN_DAMPCH2_10.Text = "DAMP CH2 5"
        Me.BTN_DAMPCH2_10.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.TXT_IN2_RES_STD_MEAS_HIGH)
        Me.GroupBox5.Controls.Add(Me.TXT_IN2_RES_STD_EXP_HIGH)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.TXT_IN2_RES_STD_MEAS_LOW)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.TXT_IN2_RES_STD_EXP_LOW)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(306, 60)
        Me.GroupBox5.TabIndex = 70
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Resistance [Standard range]"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(154, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 20)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Meas. High [Ω]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_RES_STD_MEAS_HIGH
        '
        Me.TXT_IN2_RES_STD_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_RES_STD_MEAS_HIGH.Location = New System.Drawing.Point(243, 35)
        Me.TXT_IN2_RES_STD_MEAS_HIGH.Name = "TXT_IN2_RES_STD_MEAS_HIGH"
        Me.TXT_IN2_RES_STD_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_STD_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN2_RES_STD_MEAS_HIGH.Text = "400.000"
        Me.TXT_IN2_RES_STD_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN2_RES_STD_EXP_HIGH
        '
        Me.TXT_IN2_RES_STD_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_RES_STD_EXP_HIGH.Location = New System.Drawing.Point(95, 35)
        Me.TXT_IN2_RES_STD_EXP_HIGH.Name = "TXT_IN2_RES_STD_EXP_HIGH"
        Me.TXT_IN2_RES_STD_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_STD_EXP_HIGH.TabIndex = 38
        Me.TXT_IN2_RES_STD_EXP_HIGH.Text = "400.000"
        Me.TXT_IN2_RES_STD_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(153, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 20)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Meas. Low [Ω]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_RES_STD_MEAS_LOW
        '
        Me.TXT_IN2_RES_STD_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_RES_STD_MEAS_LOW.Location = New System.Drawing.Point(243, 12)
        Me.TXT_IN2_RES_STD_MEAS_LOW.Name = "TXT_IN2_RES_STD_MEAS_LOW"
        Me.TXT_IN2_RES_STD_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_STD_MEAS_LOW.TabIndex = 34
        Me.TXT_IN2_RES_STD_MEAS_LOW.Text = "100.000"
        Me.TXT_IN2_RES_STD_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(8, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 20)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Exp. High [Ω]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_RES_STD_EXP_LOW
        '
        Me.TXT_IN2_RES_STD_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_RES_STD_EXP_LOW.Location = New System.Drawing.Point(95, 11)
        Me.TXT_IN2_RES_STD_EXP_LOW.Name = "TXT_IN2_RES_STD_EXP_LOW"
        Me.TXT_IN2_RES_STD_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_STD_EXP_LOW.TabIndex = 35
        Me.TXT_IN2_RES_STD_EXP_LOW.Text = "100.000"
        Me.TXT_IN2_RES_STD_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(8, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 20)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Exp. Low [Ω]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BTN_DAMPCH2_0
        '
        Me.BTN_DAMPCH2_0.Location = New System.Drawing.Point(7, 209)
        Me.BTN_DAMPCH2_0.Name = "BTN_DAMPCH2_0"
        Me.BTN_DAMPCH2_0.Size = New System.Drawing.Size(125, 23)
        Me.BTN_DAMPCH2_0.TabIndex = 92
        Me.BTN_DAMPCH2_0.Text = "DAMP CH2 0"
        Me.BTN_DAMPCH2_0.UseVisualStyleBackColor = True
        '
        'BT_Out_StoreCalib
        '
        Me.BT_Out_StoreCalib.Location = New System.Drawing.Point(326, 454)
        Me.BT_Out_StoreCalib.Name = "BT_Out_StoreCalib"
        Me.BT_Out_StoreCalib.Size = New System.Drawing.Size(125, 30)
        Me.BT_Out_StoreCalib.TabIndex = 88
        Me.BT_Out_StoreCalib.Text = "Output Eeprom store"
        Me.BT_Out_StoreCalib.UseVisualStyleBackColor = True
        '
        'GB_OUT2_DEBUG_CAL
        '
        Me.GB_OUT2_DEBUG_CAL.Controls.Add(Me.GB_Out_Debug_Out2)
        Me.GB_OUT2_DEBUG_CAL.Controls.Add(Me.GB_Out_Out2)
        Me.GB_OUT2_DEBUG_CAL.Location = New System.Drawing.Point(402, 283)
        Me.GB_OUT2_DEBUG_CAL.Name = "GB_OUT2_DEBUG_CAL"
        Me.GB_OUT2_DEBUG_CAL.Size = New System.Drawing.Size(320, 165)
        Me.GB_OUT2_DEBUG_CAL.TabIndex = 90
        Me.GB_OUT2_DEBUG_CAL.TabStop = False
        Me.GB_OUT2_DEBUG_CAL.Text = "Output 2"
        '
        'GB_Out_Debug_Out2
        '
        Me.GB_Out_Debug_Out2.Controls.Add(Me.BTN_Out2_Forced)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.Label4)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.lbl_Forced_Value_Out2)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.TXT__VirtualOut2)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.TXT_Forced_Out2)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.CBOX_Out2_Switch)
        Me.GB_Out_Debug_Out2.Location = New System.Drawing.Point(8, 96)
        Me.GB_Out_Debug_Out2.Name = "GB_Out_Debug_Out2"
        Me.GB_Out_Debug_Out2.Size = New System.Drawing.Size(306, 63)
        Me.GB_Out_Debug_Out2.TabIndex = 40
        Me.GB_Out_Debug_Out2.TabStop = False
        Me.GB_Out_Debug_Out2.Text = "Debug"
        '
        'BTN_Out2_Forced
        '
        Me.BTN_Out2_Forced.Location = New System.Drawing.Point(10, 37)
        Me.BTN_Out2_Forced.Name = "BTN_Out2_Forced"
        Me.BTN_Out2_Forced.Size = New System.Drawing.Size(75, 23)
        Me.BTN_Out2_Forced.TabIndex = 52
        Me.BTN_Out2_Forced.Text = "Forced"
        Me.BTN_Out2_Forced.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(200, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 20)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Virtual value [Ω]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Forced_Value_Out2
        '
        Me.lbl_Forced_Value_Out2.Location = New System.Drawing.Point(200, 17)
        Me.lbl_Forced_Value_Out2.Name = "lbl_Forced_Value_Out2"
        Me.lbl_Forced_Value_Out2.Size = New System.Drawing.Size(110, 20)
        Me.lbl_Forced_Value_Out2.TabIndex = 47
        Me.lbl_Forced_Value_Out2.Text = "Forced Value [Ω]"
        Me.lbl_Forced_Value_Out2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT__VirtualOut2
        '
        Me.TXT__VirtualOut2.BackColor = System.Drawing.SystemColors.Control
        Me.TXT__VirtualOut2.Enabled = False
        Me.TXT__VirtualOut2.Location = New System.Drawing.Point(109, 40)
        Me.TXT__VirtualOut2.Name = "TXT__VirtualOut2"
        Me.TXT__VirtualOut2.ReadOnly = True
        Me.TXT__VirtualOut2.Size = New System.Drawing.Size(85, 20)
        Me.TXT__VirtualOut2.TabIndex = 52
        Me.TXT__VirtualOut2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Forced_Out2
        '
        Me.TXT_Forced_Out2.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Forced_Out2.Location = New System.Drawing.Point(109, 17)
        Me.TXT_Forced_Out2.Name = "TXT_Forced_Out2"
        Me.TXT_Forced_Out2.Size = New System.Drawing.Size(85, 20)
        Me.TXT_Forced_Out2.TabIndex = 48
        Me.TXT_Forced_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBOX_Out2_Switch
        '
        Me.CBOX_Out2_Switch.AutoSize = True
        Me.CBOX_Out2_Switch.Location = New System.Drawing.Point(10, 17)
        Me.CBOX_Out2_Switch.Name = "CBOX_Out2_Switch"
        Me.CBOX_Out2_Switch.Size = New System.Drawing.Size(93, 17)
        Me.CBOX_Out2_Switch.TabIndex = 46
        Me.CBOX_Out2_Switch.Text = "Output Switch"
        Me.CBOX_Out2_Switch.UseVisualStyleBackColor = True
        '
        'GB_Out_Out2
        '
        Me.GB_Out_Out2.Controls.Add(Me.Label9)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Meas_High_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Exp_High_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.Label10)
        Me.GB_Out_Out2.Controls.Add(Me.lbl_Out_Meas_Low_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Meas_Low_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Exp_Low_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.lbl_Out_Forced_Low_Out2)
        Me.GB_Out_Out2.Location = New System.Drawing.Point(8, 21)
        Me.GB_Out_Out2.Name = "GB_Out_Out2"
        Me.GB_Out_Out2.Size = New System.Drawing.Size(306, 72)
        Me.GB_Out_Out2.TabIndex = 69
        Me.GB_Out_Out2.TabStop = False
        Me.GB_Out_Out2.Text = "Output"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(151, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 20)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Meas. High [Ω]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_High_Out2
        '
        Me.TXT_Meas_High_Out2.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_High_Out2.Location = New System.Drawing.Point(247, 38)
        Me.TXT_Meas_High_Out2.Name = "TXT_Meas_High_Out2"
        Me.TXT_Meas_High_Out2.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Meas_High_Out2.TabIndex = 38
        Me.TXT_Meas_High_Out2.Text = "400.00"
        Me.TXT_Meas_High_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Exp_High_Out2
        '
        Me.TXT_Exp_High_Out2.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_High_Out2.Location = New System.Drawing.Point(97, 37)
        Me.TXT_Exp_High_Out2.Name = "TXT_Exp_High_Out2"
        Me.TXT_Exp_High_Out2.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Exp_High_Out2.TabIndex = 39
        Me.TXT_Exp_High_Out2.Text = "400.00"
        Me.TXT_Exp_High_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 20)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Exp. High [Ω]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Out_Meas_Low_Out2
        '
        Me.lbl_Out_Meas_Low_Out2.Location = New System.Drawing.Point(152, 15)
        Me.lbl_Out_Meas_Low_Out2.Name = "lbl_Out_Meas_Low_Out2"
        Me.lbl_Out_Meas_Low_Out2.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Out_Meas_Low_Out2.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out2.Text = "Meas. Low [Ω]"
        Me.lbl_Out_Meas_Low_Out2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_Low_Out2
        '
        Me.TXT_Meas_Low_Out2.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_Low_Out2.Location = New System.Drawing.Point(247, 15)
        Me.TXT_Meas_Low_Out2.Name = "TXT_Meas_Low_Out2"
        Me.TXT_Meas_Low_Out2.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Meas_Low_Out2.TabIndex = 34
        Me.TXT_Meas_Low_Out2.Text = "100.00"
        Me.TXT_Meas_Low_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Exp_Low_Out2
        '
        Me.TXT_Exp_Low_Out2.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_Low_Out2.Location = New System.Drawing.Point(97, 14)
        Me.TXT_Exp_Low_Out2.Name = "TXT_Exp_Low_Out2"
        Me.TXT_Exp_Low_Out2.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Exp_Low_Out2.TabIndex = 35
        Me.TXT_Exp_Low_Out2.Text = "100.00"
        Me.TXT_Exp_Low_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Out_Forced_Low_Out2
        '
        Me.lbl_Out_Forced_Low_Out2.Location = New System.Drawing.Point(10, 15)
        Me.lbl_Out_Forced_Low_Out2.Name = "lbl_Out_Forced_Low_Out2"
        Me.lbl_Out_Forced_Low_Out2.Size = New System.Drawing.Size(82, 20)
        Me.lbl_Out_Forced_Low_Out2.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out2.Text = "Exp. Low [Ω]"
        Me.lbl_Out_Forced_Low_Out2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_OUT1_DEBUG_CAL
        '
        Me.GB_OUT1_DEBUG_CAL.Controls.Add(Me.GroupBox3)
        Me.GB_OUT1_DEBUG_CAL.Controls.Add(Me.GB_Out_Out1)
        Me.GB_OUT1_DEBUG_CAL.Location = New System.Drawing.Point(49, 283)
        Me.GB_OUT1_DEBUG_CAL.Name = "GB_OUT1_DEBUG_CAL"
        Me.GB_OUT1_DEBUG_CAL.Size = New System.Drawing.Size(320, 165)
        Me.GB_OUT1_DEBUG_CAL.TabIndex = 89
        Me.GB_OUT1_DEBUG_CAL.TabStop = False
        Me.GB_OUT1_DEBUG_CAL.Text = "Output 1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BTN_Out1_Forced)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TXT__VirtualOut1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TXT_Forced_Out1)
        Me.GroupBox3.Controls.Add(Me.CBOX_Out1_Switch)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(306, 63)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Debug"
        '
        'BTN_Out1_Forced
        '
        Me.BTN_Out1_Forced.Location = New System.Drawing.Point(16, 37)
        Me.BTN_Out1_Forced.Name = "BTN_Out1_Forced"
        Me.BTN_Out1_Forced.Size = New System.Drawing.Size(75, 23)
        Me.BTN_Out1_Forced.TabIndex = 51
        Me.BTN_Out1_Forced.Text = "Forced"
        Me.BTN_Out1_Forced.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(208, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Virtual value [Ω]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT__VirtualOut1
        '
        Me.TXT__VirtualOut1.BackColor = System.Drawing.SystemColors.Control
        Me.TXT__VirtualOut1.Enabled = False
        Me.TXT__VirtualOut1.Location = New System.Drawing.Point(117, 40)
        Me.TXT__VirtualOut1.Name = "TXT__VirtualOut1"
        Me.TXT__VirtualOut1.ReadOnly = True
        Me.TXT__VirtualOut1.Size = New System.Drawing.Size(85, 20)
        Me.TXT__VirtualOut1.TabIndex = 50
        Me.TXT__VirtualOut1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(208, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Forced Value [Ω]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Forced_Out1
        '
        Me.TXT_Forced_Out1.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Forced_Out1.Location = New System.Drawing.Point(117, 17)
        Me.TXT_Forced_Out1.Name = "TXT_Forced_Out1"
        Me.TXT_Forced_Out1.Size = New System.Drawing.Size(85, 20)
        Me.TXT_Forced_Out1.TabIndex = 48
        Me.TXT_Forced_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBOX_Out1_Switch
        '
        Me.CBOX_Out1_Switch.AutoSize = True
        Me.CBOX_Out1_Switch.Location = New System.Drawing.Point(18, 17)
        Me.CBOX_Out1_Switch.Name = "CBOX_Out1_Switch"
        Me.CBOX_Out1_Switch.Size = New System.Drawing.Size(93, 17)
        Me.CBOX_Out1_Switch.TabIndex = 46
        Me.CBOX_Out1_Switch.Text = "Output Switch"
        Me.CBOX_Out1_Switch.UseVisualStyleBackColor = True
        '
        'GB_Out_Out1
        '
        Me.GB_Out_Out1.Controls.Add(Me.Label7)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Meas_High_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Exp_High_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.Label8)
        Me.GB_Out_Out1.Controls.Add(Me.lbl_Out_Meas_Low_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Meas_Low_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Exp_Low_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.lbl_Out_Forced_Low_Out1)
        Me.GB_Out_Out1.Location = New System.Drawing.Point(8, 21)
        Me.GB_Out_Out1.Name = "GB_Out_Out1"
        Me.GB_Out_Out1.Size = New System.Drawing.Size(306, 72)
        Me.GB_Out_Out1.TabIndex = 69
        Me.GB_Out_Out1.TabStop = False
        Me.GB_Out_Out1.Text = "Output"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(155, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 20)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Meas. High [Ω]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_High_Out1
        '
        Me.TXT_Meas_High_Out1.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_High_Out1.Location = New System.Drawing.Point(245, 38)
        Me.TXT_Meas_High_Out1.Name = "TXT_Meas_High_Out1"
        Me.TXT_Meas_High_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Meas_High_Out1.TabIndex = 38
        Me.TXT_Meas_High_Out1.Text = "400.00"
        Me.TXT_Meas_High_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Exp_High_Out1
        '
        Me.TXT_Exp_High_Out1.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_High_Out1.Location = New System.Drawing.Point(98, 36)
        Me.TXT_Exp_High_Out1.Name = "TXT_Exp_High_Out1"
        Me.TXT_Exp_High_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Exp_High_Out1.TabIndex = 39
        Me.TXT_Exp_High_Out1.Text = "400.00"
        Me.TXT_Exp_High_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(7, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Exp. High [Ω]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Out_Meas_Low_Out1
        '
        Me.lbl_Out_Meas_Low_Out1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Out_Meas_Low_Out1.Location = New System.Drawing.Point(154, 15)
        Me.lbl_Out_Meas_Low_Out1.Name = "lbl_Out_Meas_Low_Out1"
        Me.lbl_Out_Meas_Low_Out1.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Out_Meas_Low_Out1.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out1.Text = "Meas. Low [Ω]"
        Me.lbl_Out_Meas_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_Low_Out1
        '
        Me.TXT_Meas_Low_Out1.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_Low_Out1.Location = New System.Drawing.Point(245, 16)
        Me.TXT_Meas_Low_Out1.Name = "TXT_Meas_Low_Out1"
        Me.TXT_Meas_Low_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Meas_Low_Out1.TabIndex = 34
        Me.TXT_Meas_Low_Out1.Text = "100.00"
        Me.TXT_Meas_Low_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Exp_Low_Out1
        '
        Me.TXT_Exp_Low_Out1.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_Low_Out1.Location = New System.Drawing.Point(98, 14)
        Me.TXT_Exp_Low_Out1.Name = "TXT_Exp_Low_Out1"
        Me.TXT_Exp_Low_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Exp_Low_Out1.TabIndex = 35
        Me.TXT_Exp_Low_Out1.Text = "100.00"
        Me.TXT_Exp_Low_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Out_Forced_Low_Out1
        '
        Me.lbl_Out_Forced_Low_Out1.Location = New System.Drawing.Point(7, 15)
        Me.lbl_Out_Forced_Low_Out1.Name = "lbl_Out_Forced_Low_Out1"
        Me.lbl_Out_Forced_Low_Out1.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Out_Forced_Low_Out1.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out1.Text = "Exp. Low [Ω]"
        Me.lbl_Out_Forced_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.TXT_IN1_RES_EXT_MEAS_HIGH)
        Me.GroupBox2.Controls.Add(Me.TXT_IN1_RES_EXT_EXP_HIGH)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.TXT_IN1_RES_EXT_MEAS_LOW)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.TXT_IN1_RES_EXT_EXP_LOW)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 79)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(306, 60)
        Me.GroupBox2.TabIndex = 71
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resistance [Extended range]"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(154, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 20)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Meas. High [Ω]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_RES_EXT_MEAS_HIGH
        '
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.Location = New System.Drawing.Point(243, 35)
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.Name = "TXT_IN1_RES_EXT_MEAS_HIGH"
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.Text = "2000.000"
        Me.TXT_IN1_RES_EXT_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN1_RES_EXT_EXP_HIGH
        '
        Me.TXT_IN1_RES_EXT_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_RES_EXT_EXP_HIGH.Location = New System.Drawing.Point(95, 35)
        Me.TXT_IN1_RES_EXT_EXP_HIGH.Name = "TXT_IN1_RES_EXT_EXP_HIGH"
        Me.TXT_IN1_RES_EXT_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_EXT_EXP_HIGH.TabIndex = 38
        Me.TXT_IN1_RES_EXT_EXP_HIGH.Text = "2000.000"
        Me.TXT_IN1_RES_EXT_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(153, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 20)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Meas. Low [Ω]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_RES_EXT_MEAS_LOW
        '
        Me.TXT_IN1_RES_EXT_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_RES_EXT_MEAS_LOW.Location = New System.Drawing.Point(243, 12)
        Me.TXT_IN1_RES_EXT_MEAS_LOW.Name = "TXT_IN1_RES_EXT_MEAS_LOW"
        Me.TXT_IN1_RES_EXT_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_EXT_MEAS_LOW.TabIndex = 34
        Me.TXT_IN1_RES_EXT_MEAS_LOW.Text = "500.000"
        Me.TXT_IN1_RES_EXT_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(8, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 20)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Exp. High [Ω]"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_RES_EXT_EXP_LOW
        '
        Me.TXT_IN1_RES_EXT_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_RES_EXT_EXP_LOW.Location = New System.Drawing.Point(95, 11)
        Me.TXT_IN1_RES_EXT_EXP_LOW.Name = "TXT_IN1_RES_EXT_EXP_LOW"
        Me.TXT_IN1_RES_EXT_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_RES_EXT_EXP_LOW.TabIndex = 35
        Me.TXT_IN1_RES_EXT_EXP_LOW.Text = "500.000"
        Me.TXT_IN1_RES_EXT_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(8, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 20)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Exp. Low [Ω]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_RES_EXT_MEAS_HIGH)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_RES_EXT_EXP_HIGH)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_RES_EXT_MEAS_LOW)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_RES_EXT_EXP_LOW)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 85)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(306, 60)
        Me.GroupBox4.TabIndex = 72
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Resistance [Extended range]"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(154, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 20)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Meas. High [Ω]"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_RES_EXT_MEAS_HIGH
        '
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.Location = New System.Drawing.Point(243, 35)
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.Name = "TXT_IN2_RES_EXT_MEAS_HIGH"
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.Text = "2000.000"
        Me.TXT_IN2_RES_EXT_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN2_RES_EXT_EXP_HIGH
        '
        Me.TXT_IN2_RES_EXT_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_RES_EXT_EXP_HIGH.Location = New System.Drawing.Point(95, 35)
        Me.TXT_IN2_RES_EXT_EXP_HIGH.Name = "TXT_IN2_RES_EXT_EXP_HIGH"
        Me.TXT_IN2_RES_EXT_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_EXT_EXP_HIGH.TabIndex = 38
        Me.TXT_IN2_RES_EXT_EXP_HIGH.Text = "2000.000"
        Me.TXT_IN2_RES_EXT_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(153, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 20)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Meas. Low [Ω]"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_RES_EXT_MEAS_LOW
        '
        Me.TXT_IN2_RES_EXT_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_RES_EXT_MEAS_LOW.Location = New System.Drawing.Point(243, 12)
        Me.TXT_IN2_RES_EXT_MEAS_LOW.Name = "TXT_IN2_RES_EXT_MEAS_LOW"
        Me.TXT_IN2_RES_EXT_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_EXT_MEAS_LOW.TabIndex = 34
        Me.TXT_IN2_RES_EXT_MEAS_LOW.Text = "500.000"
        Me.TXT_IN2_RES_EXT_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(8, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 20)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Exp. High [Ω]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_RES_EXT_EXP_LOW
        '
        Me.TXT_IN2_RES_EXT_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_RES_EXT_EXP_LOW.Location = New System.Drawing.Point(95, 11)
        Me.TXT_IN2_RES_EXT_EXP_LOW.Name = "TXT_IN2_RES_EXT_EXP_LOW"
        Me.TXT_IN2_RES_EXT_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_RES_EXT_EXP_LOW.TabIndex = 35
        Me.TXT_IN2_RES_EXT_EXP_LOW.Text = "500.000"
        Me.TXT_IN2_RES_EXT_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(8, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 20)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Exp. Low [Ω]"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pnl_Input_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_OUT2_DEBUG_CAL)
        Me.Controls.Add(Me.GB_OUT1_DEBUG_CAL)
        Me.Controls.Add(Me.BT_Out_StoreCalib)
        Me.Controls.Add(Me.BT_In_StoreCalib)
        Me.Controls.Add(Me.GB_IN2_Calib)
        Me.Controls.Add(Me.GB_IN1_Calib)
        Me.MaximumSize = New System.Drawing.Size(777, 484)
        Me.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Name = "Pnl_Input_Debug"
        Me.Size = New System.Drawing.Size(777, 484)
        Me.GB_IN1_Calib.ResumeLayout(False)
        Me.GB_RES_STD.ResumeLayout(False)
        Me.GB_RES_STD.PerformLayout()
        Me.GB_Out_Debug_Out1.ResumeLayout(False)
        Me.GB_Out_Debug_Out1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GB_IN2_Calib.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GB_OUT2_DEBUG_CAL.ResumeLayout(False)
        Me.GB_Out_Debug_Out2.ResumeLayout(False)
        Me.GB_Out_Debug_Out2.PerformLayout()
        Me.GB_Out_Out2.ResumeLayout(False)
        Me.GB_Out_Out2.PerformLayout()
        Me.GB_OUT1_DEBUG_CAL.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GB_Out_Out1.ResumeLayout(False)
        Me.GB_Out_Out1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_IN1_Calib As System.Windows.Forms.GroupBox
    Friend WithEvents GB_RES_STD As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Measured_High_Rtd_A As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_RES_STD_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN1_RES_STD_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Measured_Low_rtd_A As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_RES_STD_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_High_Rtd_A As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_RES_STD_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_Low_rtd_A As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_In2_Forced As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VIRTUAL_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TXT_Forced_In2 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_In2_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents GB_Out_Debug_Out1 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_In1_Forced As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VIRTUAL_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_Value_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_Forced_In1 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_In1_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents BT_In_StoreCalib As System.Windows.Forms.Button
    Friend WithEvents GB_IN2_Calib As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_RES_STD_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN2_RES_STD_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_RES_STD_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_RES_STD_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BT_Out_StoreCalib As System.Windows.Forms.Button
    Friend WithEvents GB_OUT2_DEBUG_CAL As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Out_Out2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Out_Meas_Low_Out2 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_Low_Out2 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Exp_Low_Out2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Forced_Low_Out2 As System.Windows.Forms.Label
    Friend WithEvents GB_Out_Debug_Out2 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_Out2_Forced As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Forced_Value_Out2 As System.Windows.Forms.Label
    Public WithEvents TXT__VirtualOut2 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Forced_Out2 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_Out2_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents GB_OUT1_DEBUG_CAL As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_Out1_Forced As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TXT__VirtualOut1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TXT_Forced_Out1 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_Out1_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents GB_Out_Out1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Out_Meas_Low_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_Low_Out1 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Exp_Low_Out1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Forced_Low_Out1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_High_Out2 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Exp_High_Out2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_High_Out1 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Exp_High_Out1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BTN_DAMPCH2_10 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BTN_DAMPCH2_0 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_RES_EXT_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN1_RES_EXT_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_RES_EXT_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_RES_EXT_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_RES_EXT_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN2_RES_EXT_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_RES_EXT_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_RES_EXT_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
