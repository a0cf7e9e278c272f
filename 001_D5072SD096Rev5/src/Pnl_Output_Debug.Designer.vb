<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Output_Debug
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
        Me.GB_OUT2_DEBUG_CAL = New System.Windows.Forms.GroupBox()
        Me.GB_Out_Out2 = New System.Windows.Forms.GroupBox()
        Me.lbl_Out_Meas_High_Out2 = New System.Windows.Forms.Label()
        Me.TXT_Meas_high_Out2 = New System.Windows.Forms.TextBox()
        Me.TXT_Exp_High_Out2 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Meas_Low_Out2 = New System.Windows.Forms.Label()
        Me.TXT_Meas_Low_Out2 = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_High_Out_Out2 = New System.Windows.Forms.Label()
        Me.TXT_Exp_Low_Out2 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Forced_Low_Out2 = New System.Windows.Forms.Label()
        Me.GB_Out_Debug_Out2 = New System.Windows.Forms.GroupBox()
        Me.BTN_Out2_Forced = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Forced_Value_Out2 = New System.Windows.Forms.Label()
        Me.TXT__VirtualOut2 = New System.Windows.Forms.TextBox()
        Me.TXT_Forced_Out2 = New System.Windows.Forms.TextBox()
        Me.CBOX_Out2_Switch = New System.Windows.Forms.CheckBox()
        Me.GB_OUT1_DEBUG_CAL = New System.Windows.Forms.GroupBox()
        Me.GB_Out_Out1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Out_Meas_High_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Meas_high_Out1 = New System.Windows.Forms.TextBox()
        Me.TXT_Exp_High_Out1 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Meas_Low_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Meas_Low_Out1 = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_High_Out_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Exp_Low_Out1 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Forced_Low_Out1 = New System.Windows.Forms.Label()
        Me.GB_Out_Debug_Out1 = New System.Windows.Forms.GroupBox()
        Me.BTN_Out1_Forced = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT__VirtualOut1 = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_Value_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Forced_Out1 = New System.Windows.Forms.TextBox()
        Me.CBOX_Out1_Switch = New System.Windows.Forms.CheckBox()
        Me.BT_Out_StoreCalib = New System.Windows.Forms.Button()
        Me.BTN_DAMPCH2_10 = New System.Windows.Forms.Button()
        Me.BTN_DAMPCH1_10 = New System.Windows.Forms.Button()
        Me.BTN_DAMPCH2_0 = New System.Windows.Forms.Button()
        Me.BTN_DAMPCH1_0 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN2_VLT_EXT_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VLT_EXT_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VLT_EXT_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VLT_STD_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN2_VLT_STD_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VLT_STD_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VLT_STD_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BT_InStoreCalib = New System.Windows.Forms.Button()
        Me.GB_IN1_Calib = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN1_VLT_EXT_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT_IN1_VLT_EXT_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_IN1_VLT_EXT_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GB_VLT_STD = New System.Windows.Forms.GroupBox()
        Me.lbl_Tc_Meas_High_A = New System.Windows.Forms.Label()
        Me.TXT_IN1_VLT_STD_MEAS_HIGH = New System.Windows.Forms.TextBox()
        Me.TXT_IN1_VLT_STD_EXP_HIGH = New System.Windows.Forms.TextBox()
        Me.lbl_Tc_Meas_Low_A = New System.Windows.Forms.Label()
        Me.TXT_IN1_VLT_STD_MEAS_LOW = New System.Windows.Forms.TextBox()
        Me.LB_IN1_STD_EXP_HIGH = New System.Windows.Forms.Label()
        Me.TXT_IN1_VLT_STD_EXP_LOW = New System.Windows.Forms.TextBox()
        Me.lbl_Tc_Forced_Low_A = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTN_In2_Forced = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT_IN2_VIRTUAL_VALUE = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TXT_Forced_In2 = New System.Windows.Forms.TextBox()
        Me.CBOX_In2_Switch = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BTN_In1_Forced = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TXT_IN1_VIRTUAL_VALUE = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TXT_Forced_In1 = New System.Windows.Forms.TextBox()
        Me.CBOX_In1_Switch = New System.Windows.Forms.CheckBox()
        Me.BTN_EXT_CH1 = New System.Windows.Forms.Button()
        Me.BTN_STD_CH1 = New System.Windows.Forms.Button()
        Me.BTN_STD_CH2 = New System.Windows.Forms.Button()
        Me.BTN_EXT_CH2 = New System.Windows.Forms.Button()
        Me.GB_OUT2_DEBUG_CAL.SuspendLayout()
        Me.GB_Out_Out2.SuspendLayout()
        Me.GB_Out_Debug_Out2.SuspendLayout()
        Me.GB_OUT1_DEBUG_CAL.SuspendLayout()
        Me.GB_Out_Out1.SuspendLayout()
        Me.GB_Out_Debug_Out1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GB_IN1_Calib.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GB_VLT_STD.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_OUT2_DEBUG_CAL
        '
        Me.GB_OUT2_DEBUG_CAL.Controls.Add(Me.GB_Out_Out2)
        Me.GB_OUT2_DEBUG_CAL.Controls.Add(Me.GB_Out_Debug_Out2)
        Me.GB_OUT2_DEBUG_CAL.Location = New System.Drawing.Point(401, 287)
        Me.GB_OUT2_DEBUG_CAL.Name = "GB_OUT2_DEBUG_CAL"
        Me.GB_OUT2_DEBUG_CAL.Size = New System.Drawing.Size(335, 159)
        Me.GB_OUT2_DEBUG_CAL.TabIndex = 77
        Me.GB_OUT2_DEBUG_CAL.TabStop = False
        Me.GB_OUT2_DEBUG_CAL.Text = "Output 2"
        '
        'GB_Out_Out2
        '
        Me.GB_Out_Out2.Controls.Add(Me.lbl_Out_Meas_High_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Meas_high_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Exp_High_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.lbl_Out_Meas_Low_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Meas_Low_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.lbl_Forced_High_Out_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.TXT_Exp_Low_Out2)
        Me.GB_Out_Out2.Controls.Add(Me.lbl_Out_Forced_Low_Out2)
        Me.GB_Out_Out2.Location = New System.Drawing.Point(7, 15)
        Me.GB_Out_Out2.Name = "GB_Out_Out2"
        Me.GB_Out_Out2.Size = New System.Drawing.Size(320, 63)
        Me.GB_Out_Out2.TabIndex = 69
        Me.GB_Out_Out2.TabStop = False
        Me.GB_Out_Out2.Text = "Output"
        '
        'lbl_Out_Meas_High_Out2
        '
        Me.lbl_Out_Meas_High_Out2.Location = New System.Drawing.Point(154, 35)
        Me.lbl_Out_Meas_High_Out2.Name = "lbl_Out_Meas_High_Out2"
        Me.lbl_Out_Meas_High_Out2.Size = New System.Drawing.Size(85, 20)
        Me.lbl_Out_Meas_High_Out2.TabIndex = 41
        Me.lbl_Out_Meas_High_Out2.Text = "Meas. High [mV]"
        Me.lbl_Out_Meas_High_Out2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_high_Out2
        '
        Me.TXT_Meas_high_Out2.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_high_Out2.Location = New System.Drawing.Point(243, 35)
        Me.TXT_Meas_high_Out2.Name = "TXT_Meas_high_Out2"
        Me.TXT_Meas_high_Out2.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Meas_high_Out2.TabIndex = 40
        Me.TXT_Meas_high_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Exp_High_Out2
        '
        Me.TXT_Exp_High_Out2.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_High_Out2.Location = New System.Drawing.Point(95, 35)
        Me.TXT_Exp_High_Out2.Name = "TXT_Exp_High_Out2"
        Me.TXT_Exp_High_Out2.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Exp_High_Out2.TabIndex = 38
        Me.TXT_Exp_High_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Out_Meas_Low_Out2
        '
        Me.lbl_Out_Meas_Low_Out2.Location = New System.Drawing.Point(153, 12)
        Me.lbl_Out_Meas_Low_Out2.Name = "lbl_Out_Meas_Low_Out2"
        Me.lbl_Out_Meas_Low_Out2.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Out_Meas_Low_Out2.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out2.Text = "Meas. Low [mV]"
        Me.lbl_Out_Meas_Low_Out2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_Low_Out2
        '
        Me.TXT_Meas_Low_Out2.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_Low_Out2.Location = New System.Drawing.Point(243, 12)
        Me.TXT_Meas_Low_Out2.Name = "TXT_Meas_Low_Out2"
        Me.TXT_Meas_Low_Out2.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Meas_Low_Out2.TabIndex = 34
        Me.TXT_Meas_Low_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Forced_High_Out_Out2
        '
        Me.lbl_Forced_High_Out_Out2.Location = New System.Drawing.Point(8, 35)
        Me.lbl_Forced_High_Out_Out2.Name = "lbl_Forced_High_Out_Out2"
        Me.lbl_Forced_High_Out_Out2.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Forced_High_Out_Out2.TabIndex = 39
        Me.lbl_Forced_High_Out_Out2.Text = "Exp High [mV]"
        Me.lbl_Forced_High_Out_Out2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Exp_Low_Out2
        '
        Me.TXT_Exp_Low_Out2.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_Low_Out2.Location = New System.Drawing.Point(95, 11)
        Me.TXT_Exp_Low_Out2.Name = "TXT_Exp_Low_Out2"
        Me.TXT_Exp_Low_Out2.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Exp_Low_Out2.TabIndex = 35
        Me.TXT_Exp_Low_Out2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Out_Forced_Low_Out2
        '
        Me.lbl_Out_Forced_Low_Out2.Location = New System.Drawing.Point(8, 12)
        Me.lbl_Out_Forced_Low_Out2.Name = "lbl_Out_Forced_Low_Out2"
        Me.lbl_Out_Forced_Low_Out2.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Out_Forced_Low_Out2.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out2.Text = "Exp Low [mV]"
        Me.lbl_Out_Forced_Low_Out2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_Out_Debug_Out2
        '
        Me.GB_Out_Debug_Out2.Controls.Add(Me.BTN_Out2_Forced)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.Label2)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.lbl_Forced_Value_Out2)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.TXT__VirtualOut2)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.TXT_Forced_Out2)
        Me.GB_Out_Debug_Out2.Controls.Add(Me.CBOX_Out2_Switch)
        Me.GB_Out_Debug_Out2.Location = New System.Drawing.Point(7, 84)
        Me.GB_Out_Debug_Out2.Name = "GB_Out_Debug_Out2"
        Me.GB_Out_Debug_Out2.Size = New System.Drawing.Size(320, 63)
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
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(200, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Virtual vlaue [mV]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Forced_Value_Out2
        '
        Me.lbl_Forced_Value_Out2.Location = New System.Drawing.Point(200, 17)
        Me.lbl_Forced_Value_Out2.Name = "lbl_Forced_Value_Out2"
        Me.lbl_Forced_Value_Out2.Size = New System.Drawing.Size(110, 20)
        Me.lbl_Forced_Value_Out2.TabIndex = 47
        Me.lbl_Forced_Value_Out2.Text = "Forced value [mV]"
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
        'GB_OUT1_DEBUG_CAL
        '
        Me.GB_OUT1_DEBUG_CAL.Controls.Add(Me.GB_Out_Out1)
        Me.GB_OUT1_DEBUG_CAL.Controls.Add(Me.GB_Out_Debug_Out1)
        Me.GB_OUT1_DEBUG_CAL.Location = New System.Drawing.Point(41, 287)
        Me.GB_OUT1_DEBUG_CAL.Name = "GB_OUT1_DEBUG_CAL"
        Me.GB_OUT1_DEBUG_CAL.Size = New System.Drawing.Size(335, 159)
        Me.GB_OUT1_DEBUG_CAL.TabIndex = 76
        Me.GB_OUT1_DEBUG_CAL.TabStop = False
        Me.GB_OUT1_DEBUG_CAL.Text = "Output 1"
        '
        'GB_Out_Out1
        '
        Me.GB_Out_Out1.Controls.Add(Me.lbl_Out_Meas_High_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Meas_high_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Exp_High_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.lbl_Out_Meas_Low_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Meas_Low_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.lbl_Forced_High_Out_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.TXT_Exp_Low_Out1)
        Me.GB_Out_Out1.Controls.Add(Me.lbl_Out_Forced_Low_Out1)
        Me.GB_Out_Out1.Location = New System.Drawing.Point(7, 15)
        Me.GB_Out_Out1.Name = "GB_Out_Out1"
        Me.GB_Out_Out1.Size = New System.Drawing.Size(320, 63)
        Me.GB_Out_Out1.TabIndex = 69
        Me.GB_Out_Out1.TabStop = False
        Me.GB_Out_Out1.Text = "Output"
        '
        'lbl_Out_Meas_High_Out1
        '
        Me.lbl_Out_Meas_High_Out1.Location = New System.Drawing.Point(154, 35)
        Me.lbl_Out_Meas_High_Out1.Name = "lbl_Out_Meas_High_Out1"
        Me.lbl_Out_Meas_High_Out1.Size = New System.Drawing.Size(85, 20)
        Me.lbl_Out_Meas_High_Out1.TabIndex = 41
        Me.lbl_Out_Meas_High_Out1.Text = "Meas. High [mV]"
        Me.lbl_Out_Meas_High_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_high_Out1
        '
        Me.TXT_Meas_high_Out1.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_high_Out1.Location = New System.Drawing.Point(243, 35)
        Me.TXT_Meas_high_Out1.Name = "TXT_Meas_high_Out1"
        Me.TXT_Meas_high_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Meas_high_Out1.TabIndex = 40
        Me.TXT_Meas_high_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Exp_High_Out1
        '
        Me.TXT_Exp_High_Out1.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_High_Out1.Location = New System.Drawing.Point(95, 35)
        Me.TXT_Exp_High_Out1.Name = "TXT_Exp_High_Out1"
        Me.TXT_Exp_High_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Exp_High_Out1.TabIndex = 38
        Me.TXT_Exp_High_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Out_Meas_Low_Out1
        '
        Me.lbl_Out_Meas_Low_Out1.Location = New System.Drawing.Point(153, 12)
        Me.lbl_Out_Meas_Low_Out1.Name = "lbl_Out_Meas_Low_Out1"
        Me.lbl_Out_Meas_Low_Out1.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Out_Meas_Low_Out1.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out1.Text = "Meas. Low [mV]"
        Me.lbl_Out_Meas_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Meas_Low_Out1
        '
        Me.TXT_Meas_Low_Out1.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_Meas_Low_Out1.Location = New System.Drawing.Point(243, 12)
        Me.TXT_Meas_Low_Out1.Name = "TXT_Meas_Low_Out1"
        Me.TXT_Meas_Low_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Meas_Low_Out1.TabIndex = 34
        Me.TXT_Meas_Low_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Forced_High_Out_Out1
        '
        Me.lbl_Forced_High_Out_Out1.Location = New System.Drawing.Point(8, 35)
        Me.lbl_Forced_High_Out_Out1.Name = "lbl_Forced_High_Out_Out1"
        Me.lbl_Forced_High_Out_Out1.Size = New System.Drawing.Size(81, 20)
        Me.lbl_Forced_High_Out_Out1.TabIndex = 39
        Me.lbl_Forced_High_Out_Out1.Text = "Exp High [mV]"
        Me.lbl_Forced_High_Out_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Exp_Low_Out1
        '
        Me.TXT_Exp_Low_Out1.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_Exp_Low_Out1.Location = New System.Drawing.Point(95, 11)
        Me.TXT_Exp_Low_Out1.Name = "TXT_Exp_Low_Out1"
        Me.TXT_Exp_Low_Out1.Size = New System.Drawing.Size(55, 20)
        Me.TXT_Exp_Low_Out1.TabIndex = 35
        Me.TXT_Exp_Low_Out1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Out_Forced_Low_Out1
        '
        Me.lbl_Out_Forced_Low_Out1.Location = New System.Drawing.Point(8, 12)
        Me.lbl_Out_Forced_Low_Out1.Name = "lbl_Out_Forced_Low_Out1"
        Me.lbl_Out_Forced_Low_Out1.Size = New System.Drawing.Size(81, 20)
        Me.lbl_Out_Forced_Low_Out1.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out1.Text = "Exp Low [mV]"
        Me.lbl_Out_Forced_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_Out_Debug_Out1
        '
        Me.GB_Out_Debug_Out1.Controls.Add(Me.BTN_Out1_Forced)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.Label1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.TXT__VirtualOut1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.lbl_Forced_Value_Out1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.TXT_Forced_Out1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.CBOX_Out1_Switch)
        Me.GB_Out_Debug_Out1.Location = New System.Drawing.Point(7, 84)
        Me.GB_Out_Debug_Out1.Name = "GB_Out_Debug_Out1"
        Me.GB_Out_Debug_Out1.Size = New System.Drawing.Size(320, 63)
        Me.GB_Out_Debug_Out1.TabIndex = 40
        Me.GB_Out_Debug_Out1.TabStop = False
        Me.GB_Out_Debug_Out1.Text = "Debug"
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
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(208, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Virtual value [mV]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lbl_Forced_Value_Out1
        '
        Me.lbl_Forced_Value_Out1.Location = New System.Drawing.Point(208, 17)
        Me.lbl_Forced_Value_Out1.Name = "lbl_Forced_Value_Out1"
        Me.lbl_Forced_Value_Out1.Size = New System.Drawing.Size(95, 20)
        Me.lbl_Forced_Value_Out1.TabIndex = 47
        Me.lbl_Forced_Value_Out1.Text = "Forced value [mV]"
        Me.lbl_Forced_Value_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'BT_Out_StoreCalib
        '
        Me.BT_Out_StoreCalib.Location = New System.Drawing.Point(338, 450)
        Me.BT_Out_StoreCalib.Name = "BT_Out_StoreCalib"
        Me.BT_Out_StoreCalib.Size = New System.Drawing.Size(100, 25)
        Me.BT_Out_StoreCalib.TabIndex = 71
        Me.BT_Out_StoreCalib.Text = "Eeprom store"
        Me.BT_Out_StoreCalib.UseVisualStyleBackColor = True
        '
        'BTN_DAMPCH2_10
        '
        Me.BTN_DAMPCH2_10.Location = New System.Drawing.Point(589, 222)
        Me.BTN_DAMPCH2_10.Name = "BTN_DAMPCH2_10"
        Me.BTN_DAMPCH2_10.Size = New System.Drawing.Size(125, 23)
        Me.BTN_DAMPCH2_10.TabIndex = 96
        Me.BTN_DAMPCH2_10.Text = "DAMP CH2 10"
        Me.BTN_DAMPCH2_10.UseVisualStyleBackColor = True
        '
        'BTN_DAMPCH1_10
        '
        Me.BTN_DAMPCH1_10.Location = New System.Drawing.Point(205, 225)
        Me.BTN_DAMPCH1_10.Name = "BTN_DAMPCH1_10"
        Me.BTN_DAMPCH1_10.Size = New System.Drawing.Size(125, 23)
        Me.BTN_DAMPCH1_10.TabIndex = 95
        Me.BTN_DAMPCH1_10.Text = "DAMP CH1 10"
        Me.BTN_DAMPCH1_10.UseVisualStyleBackColor = True
        '
        'BTN_DAMPCH2_0
        '
        Me.BTN_DAMPCH2_0.Location = New System.Drawing.Point(433, 222)
        Me.BTN_DAMPCH2_0.Name = "BTN_DAMPCH2_0"
        Me.BTN_DAMPCH2_0.Size = New System.Drawing.Size(125, 23)
        Me.BTN_DAMPCH2_0.TabIndex = 94
        Me.BTN_DAMPCH2_0.Text = "DAMP CH2 0"
        Me.BTN_DAMPCH2_0.UseVisualStyleBackColor = True
        '
        'BTN_DAMPCH1_0
        '
        Me.BTN_DAMPCH1_0.Location = New System.Drawing.Point(48, 226)
        Me.BTN_DAMPCH1_0.Name = "BTN_DAMPCH1_0"
        Me.BTN_DAMPCH1_0.Size = New System.Drawing.Size(125, 23)
        Me.BTN_DAMPCH1_0.TabIndex = 93
        Me.BTN_DAMPCH1_0.Text = "DAMP CH1 0"
        Me.BTN_DAMPCH1_0.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Location = New System.Drawing.Point(394, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 154)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Channel 2 calibration parameters."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_VLT_EXT_MEAS_HIGH)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_VLT_EXT_EXP_HIGH)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_VLT_EXT_MEAS_LOW)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.TXT_IN2_VLT_EXT_EXP_LOW)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 82)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(306, 60)
        Me.GroupBox4.TabIndex = 71
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Voltage [Exented range]"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(154, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 20)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Meas. High [mV]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VLT_EXT_MEAS_HIGH
        '
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH.Location = New System.Drawing.Point(243, 38)
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH.Name = "TXT_IN2_VLT_EXT_MEAS_HIGH"
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH.Text = "400.000"
        Me.TXT_IN2_VLT_EXT_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN2_VLT_EXT_EXP_HIGH
        '
        Me.TXT_IN2_VLT_EXT_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_VLT_EXT_EXP_HIGH.Location = New System.Drawing.Point(95, 38)
        Me.TXT_IN2_VLT_EXT_EXP_HIGH.Name = "TXT_IN2_VLT_EXT_EXP_HIGH"
        Me.TXT_IN2_VLT_EXT_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_EXT_EXP_HIGH.TabIndex = 38
        Me.TXT_IN2_VLT_EXT_EXP_HIGH.Text = "400.000"
        Me.TXT_IN2_VLT_EXT_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(153, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 20)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Meas. Low [mV]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VLT_EXT_MEAS_LOW
        '
        Me.TXT_IN2_VLT_EXT_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_VLT_EXT_MEAS_LOW.Location = New System.Drawing.Point(243, 15)
        Me.TXT_IN2_VLT_EXT_MEAS_LOW.Name = "TXT_IN2_VLT_EXT_MEAS_LOW"
        Me.TXT_IN2_VLT_EXT_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_EXT_MEAS_LOW.TabIndex = 34
        Me.TXT_IN2_VLT_EXT_MEAS_LOW.Text = "1.000"
        Me.TXT_IN2_VLT_EXT_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(8, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 20)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Exp. High [mV]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VLT_EXT_EXP_LOW
        '
        Me.TXT_IN2_VLT_EXT_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_VLT_EXT_EXP_LOW.Location = New System.Drawing.Point(95, 14)
        Me.TXT_IN2_VLT_EXT_EXP_LOW.Name = "TXT_IN2_VLT_EXT_EXP_LOW"
        Me.TXT_IN2_VLT_EXT_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_EXT_EXP_LOW.TabIndex = 35
        Me.TXT_IN2_VLT_EXT_EXP_LOW.Text = "1.000"
        Me.TXT_IN2_VLT_EXT_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(8, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 20)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Exp.Low [mV]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.TXT_IN2_VLT_STD_MEAS_HIGH)
        Me.GroupBox6.Controls.Add(Me.TXT_IN2_VLT_STD_EXP_HIGH)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.TXT_IN2_VLT_STD_MEAS_LOW)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.TXT_IN2_VLT_STD_EXP_LOW)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(306, 60)
        Me.GroupBox6.TabIndex = 69
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Voltage [Standard range]"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(154, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 20)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Meas. High [mV]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VLT_STD_MEAS_HIGH
        '
        Me.TXT_IN2_VLT_STD_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_VLT_STD_MEAS_HIGH.Location = New System.Drawing.Point(243, 38)
        Me.TXT_IN2_VLT_STD_MEAS_HIGH.Name = "TXT_IN2_VLT_STD_MEAS_HIGH"
        Me.TXT_IN2_VLT_STD_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_STD_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN2_VLT_STD_MEAS_HIGH.Text = "50.000"
        Me.TXT_IN2_VLT_STD_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN2_VLT_STD_EXP_HIGH
        '
        Me.TXT_IN2_VLT_STD_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_VLT_STD_EXP_HIGH.Location = New System.Drawing.Point(95, 38)
        Me.TXT_IN2_VLT_STD_EXP_HIGH.Name = "TXT_IN2_VLT_STD_EXP_HIGH"
        Me.TXT_IN2_VLT_STD_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_STD_EXP_HIGH.TabIndex = 38
        Me.TXT_IN2_VLT_STD_EXP_HIGH.Text = "50.000"
        Me.TXT_IN2_VLT_STD_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(153, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 20)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Meas. Low [mV]"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VLT_STD_MEAS_LOW
        '
        Me.TXT_IN2_VLT_STD_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_VLT_STD_MEAS_LOW.Location = New System.Drawing.Point(243, 15)
        Me.TXT_IN2_VLT_STD_MEAS_LOW.Name = "TXT_IN2_VLT_STD_MEAS_LOW"
        Me.TXT_IN2_VLT_STD_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_STD_MEAS_LOW.TabIndex = 34
        Me.TXT_IN2_VLT_STD_MEAS_LOW.Text = "0.100"
        Me.TXT_IN2_VLT_STD_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(8, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 20)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Exp. High [mV]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_VLT_STD_EXP_LOW
        '
        Me.TXT_IN2_VLT_STD_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_VLT_STD_EXP_LOW.Location = New System.Drawing.Point(95, 14)
        Me.TXT_IN2_VLT_STD_EXP_LOW.Name = "TXT_IN2_VLT_STD_EXP_LOW"
        Me.TXT_IN2_VLT_STD_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_VLT_STD_EXP_LOW.TabIndex = 35
        Me.TXT_IN2_VLT_STD_EXP_LOW.Text = "0.100"
        Me.TXT_IN2_VLT_STD_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(8, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 20)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Exp.Low [mV]"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_InStoreCalib
        '
        Me.BT_InStoreCalib.Location = New System.Drawing.Point(336, 228)
        Me.BT_InStoreCalib.Name = "BT_InStoreCalib"
        Me.BT_InStoreCalib.Size = New System.Drawing.Size(91, 46)
        Me.BT_InStoreCalib.TabIndex = 92
        Me.BT_InStoreCalib.Text = "Eeprom store"
        Me.BT_InStoreCalib.UseVisualStyleBackColor = True
        '
        'GB_IN1_Calib
        '
        Me.GB_IN1_Calib.Controls.Add(Me.GroupBox3)
        Me.GB_IN1_Calib.Controls.Add(Me.GB_VLT_STD)
        Me.GB_IN1_Calib.Location = New System.Drawing.Point(48, 5)
        Me.GB_IN1_Calib.Name = "GB_IN1_Calib"
        Me.GB_IN1_Calib.Size = New System.Drawing.Size(320, 154)
        Me.GB_IN1_Calib.TabIndex = 90
        Me.GB_IN1_Calib.TabStop = False
        Me.GB_IN1_Calib.Text = "Channel 1 calibration parameters."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.TXT_IN1_VLT_EXT_MEAS_HIGH)
        Me.GroupBox3.Controls.Add(Me.TXT_IN1_VLT_EXT_EXP_HIGH)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TXT_IN1_VLT_EXT_MEAS_LOW)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TXT_IN1_VLT_EXT_EXP_LOW)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 82)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(306, 60)
        Me.GroupBox3.TabIndex = 70
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Voltage [Exented range]"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(154, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 20)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Meas. High [mV]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VLT_EXT_MEAS_HIGH
        '
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH.Location = New System.Drawing.Point(243, 38)
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH.Name = "TXT_IN1_VLT_EXT_MEAS_HIGH"
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH.Text = "400.000"
        Me.TXT_IN1_VLT_EXT_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN1_VLT_EXT_EXP_HIGH
        '
        Me.TXT_IN1_VLT_EXT_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_VLT_EXT_EXP_HIGH.Location = New System.Drawing.Point(95, 38)
        Me.TXT_IN1_VLT_EXT_EXP_HIGH.Name = "TXT_IN1_VLT_EXT_EXP_HIGH"
        Me.TXT_IN1_VLT_EXT_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_EXT_EXP_HIGH.TabIndex = 38
        Me.TXT_IN1_VLT_EXT_EXP_HIGH.Text = "400.000"
        Me.TXT_IN1_VLT_EXT_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(153, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Meas. Low [mV]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VLT_EXT_MEAS_LOW
        '
        Me.TXT_IN1_VLT_EXT_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_VLT_EXT_MEAS_LOW.Location = New System.Drawing.Point(243, 15)
        Me.TXT_IN1_VLT_EXT_MEAS_LOW.Name = "TXT_IN1_VLT_EXT_MEAS_LOW"
        Me.TXT_IN1_VLT_EXT_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_EXT_MEAS_LOW.TabIndex = 34
        Me.TXT_IN1_VLT_EXT_MEAS_LOW.Text = "1.000"
        Me.TXT_IN1_VLT_EXT_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 20)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Exp. High [mV]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VLT_EXT_EXP_LOW
        '
        Me.TXT_IN1_VLT_EXT_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_VLT_EXT_EXP_LOW.Location = New System.Drawing.Point(95, 14)
        Me.TXT_IN1_VLT_EXT_EXP_LOW.Name = "TXT_IN1_VLT_EXT_EXP_LOW"
        Me.TXT_IN1_VLT_EXT_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_EXT_EXP_LOW.TabIndex = 35
        Me.TXT_IN1_VLT_EXT_EXP_LOW.Text = "1.000"
        Me.TXT_IN1_VLT_EXT_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(8, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 20)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Exp.Low [mV]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_VLT_STD
        '
        Me.GB_VLT_STD.Controls.Add(Me.lbl_Tc_Meas_High_A)
        Me.GB_VLT_STD.Controls.Add(Me.TXT_IN1_VLT_STD_MEAS_HIGH)
        Me.GB_VLT_STD.Controls.Add(Me.TXT_IN1_VLT_STD_EXP_HIGH)
        Me.GB_VLT_STD.Controls.Add(Me.lbl_Tc_Meas_Low_A)
        Me.GB_VLT_STD.Controls.Add(Me.TXT_IN1_VLT_STD_MEAS_LOW)
        Me.GB_VLT_STD.Controls.Add(Me.LB_IN1_STD_EXP_HIGH)
        Me.GB_VLT_STD.Controls.Add(Me.TXT_IN1_VLT_STD_EXP_LOW)
        Me.GB_VLT_STD.Controls.Add(Me.lbl_Tc_Forced_Low_A)
        Me.GB_VLT_STD.Location = New System.Drawing.Point(7, 16)
        Me.GB_VLT_STD.Name = "GB_VLT_STD"
        Me.GB_VLT_STD.Size = New System.Drawing.Size(306, 60)
        Me.GB_VLT_STD.TabIndex = 69
        Me.GB_VLT_STD.TabStop = False
        Me.GB_VLT_STD.Text = "Voltage [Standard range]"
        '
        'lbl_Tc_Meas_High_A
        '
        Me.lbl_Tc_Meas_High_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Tc_Meas_High_A.Location = New System.Drawing.Point(154, 38)
        Me.lbl_Tc_Meas_High_A.Name = "lbl_Tc_Meas_High_A"
        Me.lbl_Tc_Meas_High_A.Size = New System.Drawing.Size(87, 20)
        Me.lbl_Tc_Meas_High_A.TabIndex = 41
        Me.lbl_Tc_Meas_High_A.Text = "Meas. High [mV]"
        Me.lbl_Tc_Meas_High_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VLT_STD_MEAS_HIGH
        '
        Me.TXT_IN1_VLT_STD_MEAS_HIGH.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_VLT_STD_MEAS_HIGH.Location = New System.Drawing.Point(243, 38)
        Me.TXT_IN1_VLT_STD_MEAS_HIGH.Name = "TXT_IN1_VLT_STD_MEAS_HIGH"
        Me.TXT_IN1_VLT_STD_MEAS_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_STD_MEAS_HIGH.TabIndex = 40
        Me.TXT_IN1_VLT_STD_MEAS_HIGH.Text = "50.000"
        Me.TXT_IN1_VLT_STD_MEAS_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN1_VLT_STD_EXP_HIGH
        '
        Me.TXT_IN1_VLT_STD_EXP_HIGH.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_VLT_STD_EXP_HIGH.Location = New System.Drawing.Point(95, 38)
        Me.TXT_IN1_VLT_STD_EXP_HIGH.Name = "TXT_IN1_VLT_STD_EXP_HIGH"
        Me.TXT_IN1_VLT_STD_EXP_HIGH.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_STD_EXP_HIGH.TabIndex = 38
        Me.TXT_IN1_VLT_STD_EXP_HIGH.Text = "50.000"
        Me.TXT_IN1_VLT_STD_EXP_HIGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Tc_Meas_Low_A
        '
        Me.lbl_Tc_Meas_Low_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Tc_Meas_Low_A.Location = New System.Drawing.Point(153, 15)
        Me.lbl_Tc_Meas_Low_A.Name = "lbl_Tc_Meas_Low_A"
        Me.lbl_Tc_Meas_Low_A.Size = New System.Drawing.Size(87, 20)
        Me.lbl_Tc_Meas_Low_A.TabIndex = 37
        Me.lbl_Tc_Meas_Low_A.Text = "Meas. Low [mV]"
        Me.lbl_Tc_Meas_Low_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VLT_STD_MEAS_LOW
        '
        Me.TXT_IN1_VLT_STD_MEAS_LOW.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_VLT_STD_MEAS_LOW.Location = New System.Drawing.Point(243, 15)
        Me.TXT_IN1_VLT_STD_MEAS_LOW.Name = "TXT_IN1_VLT_STD_MEAS_LOW"
        Me.TXT_IN1_VLT_STD_MEAS_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_STD_MEAS_LOW.TabIndex = 34
        Me.TXT_IN1_VLT_STD_MEAS_LOW.Text = "0.100"
        Me.TXT_IN1_VLT_STD_MEAS_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN1_STD_EXP_HIGH
        '
        Me.LB_IN1_STD_EXP_HIGH.BackColor = System.Drawing.Color.Transparent
        Me.LB_IN1_STD_EXP_HIGH.Location = New System.Drawing.Point(8, 38)
        Me.LB_IN1_STD_EXP_HIGH.Name = "LB_IN1_STD_EXP_HIGH"
        Me.LB_IN1_STD_EXP_HIGH.Size = New System.Drawing.Size(87, 20)
        Me.LB_IN1_STD_EXP_HIGH.TabIndex = 39
        Me.LB_IN1_STD_EXP_HIGH.Text = "Exp. High [mV]"
        Me.LB_IN1_STD_EXP_HIGH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_VLT_STD_EXP_LOW
        '
        Me.TXT_IN1_VLT_STD_EXP_LOW.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_VLT_STD_EXP_LOW.Location = New System.Drawing.Point(95, 14)
        Me.TXT_IN1_VLT_STD_EXP_LOW.Name = "TXT_IN1_VLT_STD_EXP_LOW"
        Me.TXT_IN1_VLT_STD_EXP_LOW.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_VLT_STD_EXP_LOW.TabIndex = 35
        Me.TXT_IN1_VLT_STD_EXP_LOW.Text = "0.100"
        Me.TXT_IN1_VLT_STD_EXP_LOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Tc_Forced_Low_A
        '
        Me.lbl_Tc_Forced_Low_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Tc_Forced_Low_A.Location = New System.Drawing.Point(8, 15)
        Me.lbl_Tc_Forced_Low_A.Name = "lbl_Tc_Forced_Low_A"
        Me.lbl_Tc_Forced_Low_A.Size = New System.Drawing.Size(87, 20)
        Me.lbl_Tc_Forced_Low_A.TabIndex = 36
        Me.lbl_Tc_Forced_Low_A.Text = "Exp.Low [mV]"
        Me.lbl_Tc_Forced_Low_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BTN_In2_Forced)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TXT_IN2_VIRTUAL_VALUE)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TXT_Forced_In2)
        Me.GroupBox1.Controls.Add(Me.CBOX_In2_Switch)
        Me.GroupBox1.Location = New System.Drawing.Point(394, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 63)
        Me.GroupBox1.TabIndex = 89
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
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(208, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 20)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Virtual value [mV]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(208, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 20)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Forced Value [mV]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.BTN_In1_Forced)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.TXT_IN1_VIRTUAL_VALUE)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.TXT_Forced_In1)
        Me.GroupBox5.Controls.Add(Me.CBOX_In1_Switch)
        Me.GroupBox5.Location = New System.Drawing.Point(48, 159)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(320, 63)
        Me.GroupBox5.TabIndex = 88
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Debug"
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
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(208, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 20)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Virtual value [mV]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(208, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 20)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "Forced Value [mV]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'BTN_EXT_CH1
        '
        Me.BTN_EXT_CH1.Location = New System.Drawing.Point(48, 255)
        Me.BTN_EXT_CH1.Name = "BTN_EXT_CH1"
        Me.BTN_EXT_CH1.Size = New System.Drawing.Size(125, 23)
        Me.BTN_EXT_CH1.TabIndex = 97
        Me.BTN_EXT_CH1.Text = "Extended range Ch1"
        Me.BTN_EXT_CH1.UseVisualStyleBackColor = True
        '
        'BTN_STD_CH1
        '
        Me.BTN_STD_CH1.Location = New System.Drawing.Point(204, 255)
        Me.BTN_STD_CH1.Name = "BTN_STD_CH1"
        Me.BTN_STD_CH1.Size = New System.Drawing.Size(125, 23)
        Me.BTN_STD_CH1.TabIndex = 98
        Me.BTN_STD_CH1.Text = "Standard range Ch1"
        Me.BTN_STD_CH1.UseVisualStyleBackColor = True
        '
        'BTN_STD_CH2
        '
        Me.BTN_STD_CH2.Location = New System.Drawing.Point(589, 251)
        Me.BTN_STD_CH2.Name = "BTN_STD_CH2"
        Me.BTN_STD_CH2.Size = New System.Drawing.Size(125, 23)
        Me.BTN_STD_CH2.TabIndex = 100
        Me.BTN_STD_CH2.Text = "Standard range Ch2"
        Me.BTN_STD_CH2.UseVisualStyleBackColor = True
        '
        'BTN_EXT_CH2
        '
        Me.BTN_EXT_CH2.Location = New System.Drawing.Point(433, 251)
        Me.BTN_EXT_CH2.Name = "BTN_EXT_CH2"
        Me.BTN_EXT_CH2.Size = New System.Drawing.Size(125, 23)
        Me.BTN_EXT_CH2.TabIndex = 99
        Me.BTN_EXT_CH2.Text = "Extended range Ch2"
        Me.BTN_EXT_CH2.UseVisualStyleBackColor = True
        '
        'Pnl_Output_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BTN_STD_CH2)
        Me.Controls.Add(Me.BTN_EXT_CH2)
        Me.Controls.Add(Me.BTN_STD_CH1)
        Me.Controls.Add(Me.BTN_EXT_CH1)
        Me.Controls.Add(Me.BTN_DAMPCH2_10)
        Me.Controls.Add(Me.BTN_DAMPCH1_10)
        Me.Controls.Add(Me.BTN_DAMPCH2_0)
        Me.Controls.Add(Me.BTN_DAMPCH1_0)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BT_InStoreCalib)
        Me.Controls.Add(Me.GB_IN1_Calib)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.BT_Out_StoreCalib)
        Me.Controls.Add(Me.GB_OUT2_DEBUG_CAL)
        Me.Controls.Add(Me.GB_OUT1_DEBUG_CAL)
        Me.MaximumSize = New System.Drawing.Size(777, 484)
        Me.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Name = "Pnl_Output_Debug"
        Me.Size = New System.Drawing.Size(777, 484)
        Me.GB_OUT2_DEBUG_CAL.ResumeLayout(False)
        Me.GB_Out_Out2.ResumeLayout(False)
        Me.GB_Out_Out2.PerformLayout()
        Me.GB_Out_Debug_Out2.ResumeLayout(False)
        Me.GB_Out_Debug_Out2.PerformLayout()
        Me.GB_OUT1_DEBUG_CAL.ResumeLayout(False)
        Me.GB_Out_Out1.ResumeLayout(False)
        Me.GB_Out_Out1.PerformLayout()
        Me.GB_Out_Debug_Out1.ResumeLayout(False)
        Me.GB_Out_Debug_Out1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GB_IN1_Calib.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GB_VLT_STD.ResumeLayout(False)
        Me.GB_VLT_STD.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_OUT2_DEBUG_CAL As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Out_Out2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Out_Meas_High_Out2 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_high_Out2 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Exp_High_Out2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Meas_Low_Out2 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_Low_Out2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_High_Out_Out2 As System.Windows.Forms.Label
    Public WithEvents TXT_Exp_Low_Out2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Forced_Low_Out2 As System.Windows.Forms.Label
    Friend WithEvents GB_Out_Debug_Out2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Forced_Value_Out2 As System.Windows.Forms.Label
    Public WithEvents TXT__VirtualOut2 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Forced_Out2 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_Out2_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents GB_OUT1_DEBUG_CAL As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Out_Debug_Out1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TXT__VirtualOut1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_Value_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_Forced_Out1 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_Out1_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents GB_Out_Out1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Out_Meas_High_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_high_Out1 As System.Windows.Forms.TextBox
    Public WithEvents TXT_Exp_High_Out1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Meas_Low_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_Meas_Low_Out1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_High_Out_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_Exp_Low_Out1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Forced_Low_Out1 As System.Windows.Forms.Label
    Friend WithEvents BTN_Out2_Forced As System.Windows.Forms.Button
    Friend WithEvents BTN_Out1_Forced As System.Windows.Forms.Button
    Friend WithEvents BT_Out_StoreCalib As System.Windows.Forms.Button
    Friend WithEvents BTN_DAMPCH2_10 As System.Windows.Forms.Button
    Friend WithEvents BTN_DAMPCH1_10 As System.Windows.Forms.Button
    Friend WithEvents BTN_DAMPCH2_0 As System.Windows.Forms.Button
    Friend WithEvents BTN_DAMPCH1_0 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VLT_EXT_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN2_VLT_EXT_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VLT_EXT_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VLT_EXT_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VLT_STD_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN2_VLT_STD_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VLT_STD_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VLT_STD_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BT_InStoreCalib As System.Windows.Forms.Button
    Friend WithEvents GB_IN1_Calib As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VLT_EXT_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN1_VLT_EXT_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VLT_EXT_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VLT_EXT_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GB_VLT_STD As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Tc_Meas_High_A As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VLT_STD_MEAS_HIGH As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN1_VLT_STD_EXP_HIGH As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tc_Meas_Low_A As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VLT_STD_MEAS_LOW As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN1_STD_EXP_HIGH As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VLT_STD_EXP_LOW As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tc_Forced_Low_A As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_In2_Forced As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_VIRTUAL_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents TXT_Forced_In2 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_In2_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_In1_Forced As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_VIRTUAL_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TXT_Forced_In1 As System.Windows.Forms.TextBox
    Public WithEvents CBOX_In1_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents BTN_EXT_CH1 As System.Windows.Forms.Button
    Friend WithEvents BTN_STD_CH1 As System.Windows.Forms.Button
    Friend WithEvents BTN_STD_CH2 As System.Windows.Forms.Button
    Friend WithEvents BTN_EXT_CH2 As System.Windows.Forms.Button
End Class
