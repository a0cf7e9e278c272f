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
        Me.GB_Out_Calibration_Out2 = New System.Windows.Forms.GroupBox()
        Me.Btn_Start_AutoCal_Out2 = New System.Windows.Forms.Button()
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
        Me.GB_Out_Debug_Out1 = New System.Windows.Forms.GroupBox()
        Me.BTN_Out1_Forced = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT__VirtualOut1 = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_Value_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Forced_Out1 = New System.Windows.Forms.TextBox()
        Me.CBOX_Out1_Switch = New System.Windows.Forms.CheckBox()
        Me.GB_Out_Calibration_Out1 = New System.Windows.Forms.GroupBox()
        Me.Btn_Start_AutoCal_Out1 = New System.Windows.Forms.Button()
        Me.GB_Out_Out1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Out_Meas_High_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Meas_high_Out1 = New System.Windows.Forms.TextBox()
        Me.TXT_Exp_High_Out1 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Meas_Low_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Meas_Low_Out1 = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_High_Out_Out1 = New System.Windows.Forms.Label()
        Me.TXT_Exp_Low_Out1 = New System.Windows.Forms.TextBox()
        Me.lbl_Out_Forced_Low_Out1 = New System.Windows.Forms.Label()
        Me.BT_StoreCalib = New System.Windows.Forms.Button()
        Me.GB_OUT2_DEBUG_CAL.SuspendLayout()
        Me.GB_Out_Calibration_Out2.SuspendLayout()
        Me.GB_Out_Out2.SuspendLayout()
        Me.GB_Out_Debug_Out2.SuspendLayout()
        Me.GB_OUT1_DEBUG_CAL.SuspendLayout()
        Me.GB_Out_Debug_Out1.SuspendLayout()
        Me.GB_Out_Calibration_Out1.SuspendLayout()
        Me.GB_Out_Out1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_OUT2_DEBUG_CAL
        '
        Me.GB_OUT2_DEBUG_CAL.Controls.Add(Me.GB_Out_Calibration_Out2)
        Me.GB_OUT2_DEBUG_CAL.Controls.Add(Me.GB_Out_Debug_Out2)
        Me.GB_OUT2_DEBUG_CAL.Location = New System.Drawing.Point(393, 103)
        Me.GB_OUT2_DEBUG_CAL.Name = "GB_OUT2_DEBUG_CAL"
        Me.GB_OUT2_DEBUG_CAL.Size = New System.Drawing.Size(350, 216)
        Me.GB_OUT2_DEBUG_CAL.TabIndex = 77
        Me.GB_OUT2_DEBUG_CAL.TabStop = False
        Me.GB_OUT2_DEBUG_CAL.Text = "Output 2"
        '
        'GB_Out_Calibration_Out2
        '
        Me.GB_Out_Calibration_Out2.Controls.Add(Me.Btn_Start_AutoCal_Out2)
        Me.GB_Out_Calibration_Out2.Controls.Add(Me.GB_Out_Out2)
        Me.GB_Out_Calibration_Out2.Location = New System.Drawing.Point(15, 13)
        Me.GB_Out_Calibration_Out2.Name = "GB_Out_Calibration_Out2"
        Me.GB_Out_Calibration_Out2.Size = New System.Drawing.Size(320, 118)
        Me.GB_Out_Calibration_Out2.TabIndex = 68
        Me.GB_Out_Calibration_Out2.TabStop = False
        Me.GB_Out_Calibration_Out2.Text = "Calibration"
        '
        'Btn_Start_AutoCal_Out2
        '
        Me.Btn_Start_AutoCal_Out2.Location = New System.Drawing.Point(125, 91)
        Me.Btn_Start_AutoCal_Out2.Name = "Btn_Start_AutoCal_Out2"
        Me.Btn_Start_AutoCal_Out2.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Start_AutoCal_Out2.TabIndex = 0
        Me.Btn_Start_AutoCal_Out2.Text = "AutoCal"
        Me.Btn_Start_AutoCal_Out2.UseVisualStyleBackColor = True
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
        Me.GB_Out_Out2.Location = New System.Drawing.Point(7, 14)
        Me.GB_Out_Out2.Name = "GB_Out_Out2"
        Me.GB_Out_Out2.Size = New System.Drawing.Size(306, 72)
        Me.GB_Out_Out2.TabIndex = 69
        Me.GB_Out_Out2.TabStop = False
        Me.GB_Out_Out2.Text = "Output"
        '
        'lbl_Out_Meas_High_Out2
        '
        Me.lbl_Out_Meas_High_Out2.Location = New System.Drawing.Point(154, 35)
        Me.lbl_Out_Meas_High_Out2.Name = "lbl_Out_Meas_High_Out2"
        Me.lbl_Out_Meas_High_Out2.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Out_Meas_High_Out2.TabIndex = 41
        Me.lbl_Out_Meas_High_Out2.Text = "Meas. High [µA]"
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
        Me.lbl_Out_Meas_Low_Out2.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Out_Meas_Low_Out2.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out2.Text = "Meas. Low [µA]"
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
        Me.lbl_Forced_High_Out_Out2.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Forced_High_Out_Out2.TabIndex = 39
        Me.lbl_Forced_High_Out_Out2.Text = "Exp High [µA]"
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
        Me.lbl_Out_Forced_Low_Out2.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Out_Forced_Low_Out2.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out2.Text = "Exp Low [µA]"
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
        Me.GB_Out_Debug_Out2.Location = New System.Drawing.Point(15, 137)
        Me.GB_Out_Debug_Out2.Name = "GB_Out_Debug_Out2"
        Me.GB_Out_Debug_Out2.Size = New System.Drawing.Size(320, 67)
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
        Me.Label2.Text = "Virtual Current [µA]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Forced_Value_Out2
        '
        Me.lbl_Forced_Value_Out2.Location = New System.Drawing.Point(200, 17)
        Me.lbl_Forced_Value_Out2.Name = "lbl_Forced_Value_Out2"
        Me.lbl_Forced_Value_Out2.Size = New System.Drawing.Size(110, 20)
        Me.lbl_Forced_Value_Out2.TabIndex = 47
        Me.lbl_Forced_Value_Out2.Text = "Forced Value [µA]"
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
        Me.GB_OUT1_DEBUG_CAL.Controls.Add(Me.GB_Out_Debug_Out1)
        Me.GB_OUT1_DEBUG_CAL.Controls.Add(Me.GB_Out_Calibration_Out1)
        Me.GB_OUT1_DEBUG_CAL.Location = New System.Drawing.Point(33, 103)
        Me.GB_OUT1_DEBUG_CAL.Name = "GB_OUT1_DEBUG_CAL"
        Me.GB_OUT1_DEBUG_CAL.Size = New System.Drawing.Size(350, 216)
        Me.GB_OUT1_DEBUG_CAL.TabIndex = 76
        Me.GB_OUT1_DEBUG_CAL.TabStop = False
        Me.GB_OUT1_DEBUG_CAL.Text = "Output 1"
        '
        'GB_Out_Debug_Out1
        '
        Me.GB_Out_Debug_Out1.Controls.Add(Me.BTN_Out1_Forced)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.Label1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.TXT__VirtualOut1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.lbl_Forced_Value_Out1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.TXT_Forced_Out1)
        Me.GB_Out_Debug_Out1.Controls.Add(Me.CBOX_Out1_Switch)
        Me.GB_Out_Debug_Out1.Location = New System.Drawing.Point(15, 138)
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
        Me.Label1.Text = "Virtual Current [µA]"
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
        Me.lbl_Forced_Value_Out1.Text = "Forced Value [µA]"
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
        'GB_Out_Calibration_Out1
        '
        Me.GB_Out_Calibration_Out1.Controls.Add(Me.Btn_Start_AutoCal_Out1)
        Me.GB_Out_Calibration_Out1.Controls.Add(Me.GB_Out_Out1)
        Me.GB_Out_Calibration_Out1.Location = New System.Drawing.Point(15, 16)
        Me.GB_Out_Calibration_Out1.Name = "GB_Out_Calibration_Out1"
        Me.GB_Out_Calibration_Out1.Size = New System.Drawing.Size(320, 118)
        Me.GB_Out_Calibration_Out1.TabIndex = 68
        Me.GB_Out_Calibration_Out1.TabStop = False
        Me.GB_Out_Calibration_Out1.Text = "Calibration"
        '
        'Btn_Start_AutoCal_Out1
        '
        Me.Btn_Start_AutoCal_Out1.Location = New System.Drawing.Point(125, 91)
        Me.Btn_Start_AutoCal_Out1.Name = "Btn_Start_AutoCal_Out1"
        Me.Btn_Start_AutoCal_Out1.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Start_AutoCal_Out1.TabIndex = 70
        Me.Btn_Start_AutoCal_Out1.Text = "AutoCal"
        Me.Btn_Start_AutoCal_Out1.UseVisualStyleBackColor = True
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
        Me.GB_Out_Out1.Location = New System.Drawing.Point(7, 14)
        Me.GB_Out_Out1.Name = "GB_Out_Out1"
        Me.GB_Out_Out1.Size = New System.Drawing.Size(306, 72)
        Me.GB_Out_Out1.TabIndex = 69
        Me.GB_Out_Out1.TabStop = False
        Me.GB_Out_Out1.Text = "Output"
        '
        'lbl_Out_Meas_High_Out1
        '
        Me.lbl_Out_Meas_High_Out1.Location = New System.Drawing.Point(154, 35)
        Me.lbl_Out_Meas_High_Out1.Name = "lbl_Out_Meas_High_Out1"
        Me.lbl_Out_Meas_High_Out1.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Out_Meas_High_Out1.TabIndex = 41
        Me.lbl_Out_Meas_High_Out1.Text = "Meas. High [µA]"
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
        Me.lbl_Out_Meas_Low_Out1.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Out_Meas_Low_Out1.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out1.Text = "Meas. Low [µA]"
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
        Me.lbl_Forced_High_Out_Out1.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Forced_High_Out_Out1.TabIndex = 39
        Me.lbl_Forced_High_Out_Out1.Text = "Exp High [µA]"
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
        Me.lbl_Out_Forced_Low_Out1.Size = New System.Drawing.Size(88, 20)
        Me.lbl_Out_Forced_Low_Out1.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out1.Text = "Exp Low [µA]"
        Me.lbl_Out_Forced_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_StoreCalib
        '
        Me.BT_StoreCalib.Location = New System.Drawing.Point(329, 325)
        Me.BT_StoreCalib.Name = "BT_StoreCalib"
        Me.BT_StoreCalib.Size = New System.Drawing.Size(118, 56)
        Me.BT_StoreCalib.TabIndex = 71
        Me.BT_StoreCalib.Text = "Eeprom store"
        Me.BT_StoreCalib.UseVisualStyleBackColor = True
        '
        'Pnl_Output_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BT_StoreCalib)
        Me.Controls.Add(Me.GB_OUT2_DEBUG_CAL)
        Me.Controls.Add(Me.GB_OUT1_DEBUG_CAL)
        Me.MaximumSize = New System.Drawing.Size(777, 484)
        Me.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Name = "Pnl_Output_Debug"
        Me.Size = New System.Drawing.Size(777, 484)
        Me.GB_OUT2_DEBUG_CAL.ResumeLayout(False)
        Me.GB_Out_Calibration_Out2.ResumeLayout(False)
        Me.GB_Out_Out2.ResumeLayout(False)
        Me.GB_Out_Out2.PerformLayout()
        Me.GB_Out_Debug_Out2.ResumeLayout(False)
        Me.GB_Out_Debug_Out2.PerformLayout()
        Me.GB_OUT1_DEBUG_CAL.ResumeLayout(False)
        Me.GB_Out_Debug_Out1.ResumeLayout(False)
        Me.GB_Out_Debug_Out1.PerformLayout()
        Me.GB_Out_Calibration_Out1.ResumeLayout(False)
        Me.GB_Out_Out1.ResumeLayout(False)
        Me.GB_Out_Out1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_OUT2_DEBUG_CAL As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Out_Calibration_Out2 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Start_AutoCal_Out2 As System.Windows.Forms.Button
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
    Friend WithEvents GB_Out_Calibration_Out1 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_Start_AutoCal_Out1 As System.Windows.Forms.Button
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
    Friend WithEvents BT_StoreCalib As System.Windows.Forms.Button
End Class
