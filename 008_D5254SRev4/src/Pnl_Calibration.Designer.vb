<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Calibration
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
        Me.GB_Output_Calibration = New System.Windows.Forms.GroupBox()
        Me.BT_Output_calibration = New System.Windows.Forms.Button()
        Me.GB_Out_Current_Calibration = New System.Windows.Forms.GroupBox()
        Me.lbl_Out_Meas_High_Out1 = New System.Windows.Forms.Label()
        Me.lbl_Out_Forced_Low_Out1 = New System.Windows.Forms.Label()
        Me.TXT_OUT_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT_1st_FRC = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_High_Out_Out1 = New System.Windows.Forms.Label()
        Me.lbl_Out_Meas_Low_Out1 = New System.Windows.Forms.Label()
        Me.TXT_OUT_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.GB_Input_Calibration = New System.Windows.Forms.GroupBox()
        Me.BT_Input_calibration = New System.Windows.Forms.Button()
        Me.RB_Current = New System.Windows.Forms.RadioButton()
        Me.RB_Voltage = New System.Windows.Forms.RadioButton()
        Me.GB_Current = New System.Windows.Forms.GroupBox()
        Me.LB_IN_I_Measured_high = New System.Windows.Forms.Label()
        Me.TXT_IN_I_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_IN_I_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.LB_IN_I_Measured_low = New System.Windows.Forms.Label()
        Me.TXT_IN_I_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.LB_IN_I_Forced_high = New System.Windows.Forms.Label()
        Me.TXT_IN_I_1st_FRC = New System.Windows.Forms.TextBox()
        Me.LB_IN_I_Forced_low = New System.Windows.Forms.Label()
        Me.GB_HighVoltage = New System.Windows.Forms.GroupBox()
        Me.LB_IN_VH_Measured_high = New System.Windows.Forms.Label()
        Me.TXT_IN_VH_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_IN_VH_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.LB_IN_VH_Measured_low = New System.Windows.Forms.Label()
        Me.TXT_IN_VH_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.LB_IN_VH_Forced_high = New System.Windows.Forms.Label()
        Me.TXT_IN_VH_1st_FRC = New System.Windows.Forms.TextBox()
        Me.LB_IN_VH_Forced_low = New System.Windows.Forms.Label()
        Me.GB_Output_Calibration.SuspendLayout()
        Me.GB_Out_Current_Calibration.SuspendLayout()
        Me.GB_Input_Calibration.SuspendLayout()
        Me.GB_Current.SuspendLayout()
        Me.GB_HighVoltage.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Output_Calibration
        '
        Me.GB_Output_Calibration.Controls.Add(Me.BT_Output_calibration)
        Me.GB_Output_Calibration.Controls.Add(Me.GB_Out_Current_Calibration)
        Me.GB_Output_Calibration.Location = New System.Drawing.Point(368, 3)
        Me.GB_Output_Calibration.Name = "GB_Output_Calibration"
        Me.GB_Output_Calibration.Size = New System.Drawing.Size(345, 345)
        Me.GB_Output_Calibration.TabIndex = 75
        Me.GB_Output_Calibration.TabStop = False
        Me.GB_Output_Calibration.Text = "Output calibration"
        '
        'BT_Output_calibration
        '
        Me.BT_Output_calibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Output_calibration.Location = New System.Drawing.Point(135, 142)
        Me.BT_Output_calibration.Name = "BT_Output_calibration"
        Me.BT_Output_calibration.Size = New System.Drawing.Size(75, 60)
        Me.BT_Output_calibration.TabIndex = 77
        Me.BT_Output_calibration.Text = "Calibrate"
        Me.BT_Output_calibration.UseVisualStyleBackColor = True
        '
        'GB_Out_Current_Calibration
        '
        Me.GB_Out_Current_Calibration.Controls.Add(Me.lbl_Out_Meas_High_Out1)
        Me.GB_Out_Current_Calibration.Controls.Add(Me.lbl_Out_Forced_Low_Out1)
        Me.GB_Out_Current_Calibration.Controls.Add(Me.TXT_OUT_1st_MEAS)
        Me.GB_Out_Current_Calibration.Controls.Add(Me.TXT_OUT_2nd_MEAS)
        Me.GB_Out_Current_Calibration.Controls.Add(Me.TXT_OUT_1st_FRC)
        Me.GB_Out_Current_Calibration.Controls.Add(Me.lbl_Forced_High_Out_Out1)
        Me.GB_Out_Current_Calibration.Controls.Add(Me.lbl_Out_Meas_Low_Out1)
        Me.GB_Out_Current_Calibration.Controls.Add(Me.TXT_OUT_2nd_FRC)
        Me.GB_Out_Current_Calibration.Location = New System.Drawing.Point(5, 17)
        Me.GB_Out_Current_Calibration.Name = "GB_Out_Current_Calibration"
        Me.GB_Out_Current_Calibration.Size = New System.Drawing.Size(335, 80)
        Me.GB_Out_Current_Calibration.TabIndex = 68
        Me.GB_Out_Current_Calibration.TabStop = False
        Me.GB_Out_Current_Calibration.Text = "Current [4 ÷ 20 mA]"
        '
        'lbl_Out_Meas_High_Out1
        '
        Me.lbl_Out_Meas_High_Out1.Location = New System.Drawing.Point(172, 42)
        Me.lbl_Out_Meas_High_Out1.Name = "lbl_Out_Meas_High_Out1"
        Me.lbl_Out_Meas_High_Out1.Size = New System.Drawing.Size(104, 20)
        Me.lbl_Out_Meas_High_Out1.TabIndex = 41
        Me.lbl_Out_Meas_High_Out1.Text = "Meas. High [100nA]"
        Me.lbl_Out_Meas_High_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Out_Forced_Low_Out1
        '
        Me.lbl_Out_Forced_Low_Out1.Location = New System.Drawing.Point(2, 19)
        Me.lbl_Out_Forced_Low_Out1.Name = "lbl_Out_Forced_Low_Out1"
        Me.lbl_Out_Forced_Low_Out1.Size = New System.Drawing.Size(105, 20)
        Me.lbl_Out_Forced_Low_Out1.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out1.Text = "Forced Low [100nA]"
        Me.lbl_Out_Forced_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_1st_MEAS
        '
        Me.TXT_OUT_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_1st_MEAS.Location = New System.Drawing.Point(277, 19)
        Me.TXT_OUT_1st_MEAS.Name = "TXT_OUT_1st_MEAS"
        Me.TXT_OUT_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT_1st_MEAS.TabIndex = 34
        Me.TXT_OUT_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT_2nd_MEAS
        '
        Me.TXT_OUT_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT_2nd_MEAS.Location = New System.Drawing.Point(277, 42)
        Me.TXT_OUT_2nd_MEAS.Name = "TXT_OUT_2nd_MEAS"
        Me.TXT_OUT_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT_2nd_MEAS.TabIndex = 40
        Me.TXT_OUT_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT_1st_FRC
        '
        Me.TXT_OUT_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT_1st_FRC.Location = New System.Drawing.Point(112, 18)
        Me.TXT_OUT_1st_FRC.Name = "TXT_OUT_1st_FRC"
        Me.TXT_OUT_1st_FRC.ReadOnly = True
        Me.TXT_OUT_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT_1st_FRC.TabIndex = 35
        Me.TXT_OUT_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Forced_High_Out_Out1
        '
        Me.lbl_Forced_High_Out_Out1.Location = New System.Drawing.Point(2, 42)
        Me.lbl_Forced_High_Out_Out1.Name = "lbl_Forced_High_Out_Out1"
        Me.lbl_Forced_High_Out_Out1.Size = New System.Drawing.Size(105, 20)
        Me.lbl_Forced_High_Out_Out1.TabIndex = 39
        Me.lbl_Forced_High_Out_Out1.Text = "Forced High [100nA]"
        Me.lbl_Forced_High_Out_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Out_Meas_Low_Out1
        '
        Me.lbl_Out_Meas_Low_Out1.Location = New System.Drawing.Point(172, 19)
        Me.lbl_Out_Meas_Low_Out1.Name = "lbl_Out_Meas_Low_Out1"
        Me.lbl_Out_Meas_Low_Out1.Size = New System.Drawing.Size(100, 20)
        Me.lbl_Out_Meas_Low_Out1.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out1.Text = "Meas. Low [100nA]"
        Me.lbl_Out_Meas_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT_2nd_FRC
        '
        Me.TXT_OUT_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT_2nd_FRC.Location = New System.Drawing.Point(112, 42)
        Me.TXT_OUT_2nd_FRC.Name = "TXT_OUT_2nd_FRC"
        Me.TXT_OUT_2nd_FRC.ReadOnly = True
        Me.TXT_OUT_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT_2nd_FRC.TabIndex = 38
        Me.TXT_OUT_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_Input_Calibration
        '
        Me.GB_Input_Calibration.Controls.Add(Me.BT_Input_calibration)
        Me.GB_Input_Calibration.Controls.Add(Me.RB_Current)
        Me.GB_Input_Calibration.Controls.Add(Me.RB_Voltage)
        Me.GB_Input_Calibration.Controls.Add(Me.GB_Current)
        Me.GB_Input_Calibration.Controls.Add(Me.GB_HighVoltage)
        Me.GB_Input_Calibration.Location = New System.Drawing.Point(8, 3)
        Me.GB_Input_Calibration.Name = "GB_Input_Calibration"
        Me.GB_Input_Calibration.Size = New System.Drawing.Size(345, 345)
        Me.GB_Input_Calibration.TabIndex = 76
        Me.GB_Input_Calibration.TabStop = False
        Me.GB_Input_Calibration.Text = "Input calibration"
        '
        'BT_Input_calibration
        '
        Me.BT_Input_calibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Input_calibration.Location = New System.Drawing.Point(135, 270)
        Me.BT_Input_calibration.Name = "BT_Input_calibration"
        Me.BT_Input_calibration.Size = New System.Drawing.Size(75, 60)
        Me.BT_Input_calibration.TabIndex = 76
        Me.BT_Input_calibration.Text = "Calibrate"
        Me.BT_Input_calibration.UseVisualStyleBackColor = True
        '
        'RB_Current
        '
        Me.RB_Current.AutoSize = True
        Me.RB_Current.Location = New System.Drawing.Point(10, 205)
        Me.RB_Current.Name = "RB_Current"
        Me.RB_Current.Size = New System.Drawing.Size(113, 17)
        Me.RB_Current.TabIndex = 75
        Me.RB_Current.Text = "Current [0 ÷ 20mA]"
        Me.RB_Current.UseVisualStyleBackColor = True
        '
        'RB_Voltage
        '
        Me.RB_Voltage.AutoSize = True
        Me.RB_Voltage.Checked = True
        Me.RB_Voltage.Location = New System.Drawing.Point(10, 185)
        Me.RB_Voltage.Name = "RB_Voltage"
        Me.RB_Voltage.Size = New System.Drawing.Size(98, 17)
        Me.RB_Voltage.TabIndex = 73
        Me.RB_Voltage.TabStop = True
        Me.RB_Voltage.Text = "Voltage [± 12V]"
        Me.RB_Voltage.UseVisualStyleBackColor = True
        '
        'GB_Current
        '
        Me.GB_Current.Controls.Add(Me.LB_IN_I_Measured_high)
        Me.GB_Current.Controls.Add(Me.TXT_IN_I_2nd_MEAS)
        Me.GB_Current.Controls.Add(Me.TXT_IN_I_2nd_FRC)
        Me.GB_Current.Controls.Add(Me.LB_IN_I_Measured_low)
        Me.GB_Current.Controls.Add(Me.TXT_IN_I_1st_MEAS)
        Me.GB_Current.Controls.Add(Me.LB_IN_I_Forced_high)
        Me.GB_Current.Controls.Add(Me.TXT_IN_I_1st_FRC)
        Me.GB_Current.Controls.Add(Me.LB_IN_I_Forced_low)
        Me.GB_Current.Enabled = False
        Me.GB_Current.Location = New System.Drawing.Point(7, 100)
        Me.GB_Current.Name = "GB_Current"
        Me.GB_Current.Size = New System.Drawing.Size(330, 80)
        Me.GB_Current.TabIndex = 70
        Me.GB_Current.TabStop = False
        Me.GB_Current.Text = "Current [0 ÷ 20 mA]"
        '
        'LB_IN_I_Measured_high
        '
        Me.LB_IN_I_Measured_high.Location = New System.Drawing.Point(166, 42)
        Me.LB_IN_I_Measured_high.Name = "LB_IN_I_Measured_high"
        Me.LB_IN_I_Measured_high.Size = New System.Drawing.Size(104, 20)
        Me.LB_IN_I_Measured_high.TabIndex = 41
        Me.LB_IN_I_Measured_high.Text = "Meas. High[100nA]"
        Me.LB_IN_I_Measured_high.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_I_2nd_MEAS
        '
        Me.TXT_IN_I_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_I_2nd_MEAS.Location = New System.Drawing.Point(271, 42)
        Me.TXT_IN_I_2nd_MEAS.Name = "TXT_IN_I_2nd_MEAS"
        Me.TXT_IN_I_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_I_2nd_MEAS.TabIndex = 40
        Me.TXT_IN_I_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN_I_2nd_FRC
        '
        Me.TXT_IN_I_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN_I_2nd_FRC.Location = New System.Drawing.Point(107, 42)
        Me.TXT_IN_I_2nd_FRC.Name = "TXT_IN_I_2nd_FRC"
        Me.TXT_IN_I_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_I_2nd_FRC.TabIndex = 38
        Me.TXT_IN_I_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN_I_Measured_low
        '
        Me.LB_IN_I_Measured_low.Location = New System.Drawing.Point(165, 19)
        Me.LB_IN_I_Measured_low.Name = "LB_IN_I_Measured_low"
        Me.LB_IN_I_Measured_low.Size = New System.Drawing.Size(100, 20)
        Me.LB_IN_I_Measured_low.TabIndex = 37
        Me.LB_IN_I_Measured_low.Text = "Meas. Low [100nA]"
        Me.LB_IN_I_Measured_low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_I_1st_MEAS
        '
        Me.TXT_IN_I_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_I_1st_MEAS.Location = New System.Drawing.Point(271, 19)
        Me.TXT_IN_I_1st_MEAS.Name = "TXT_IN_I_1st_MEAS"
        Me.TXT_IN_I_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_I_1st_MEAS.TabIndex = 34
        Me.TXT_IN_I_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN_I_Forced_high
        '
        Me.LB_IN_I_Forced_high.Location = New System.Drawing.Point(4, 42)
        Me.LB_IN_I_Forced_high.Name = "LB_IN_I_Forced_high"
        Me.LB_IN_I_Forced_high.Size = New System.Drawing.Size(105, 20)
        Me.LB_IN_I_Forced_high.TabIndex = 39
        Me.LB_IN_I_Forced_high.Text = "Forced High[100nA]"
        Me.LB_IN_I_Forced_high.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_I_1st_FRC
        '
        Me.TXT_IN_I_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN_I_1st_FRC.Location = New System.Drawing.Point(107, 18)
        Me.TXT_IN_I_1st_FRC.Name = "TXT_IN_I_1st_FRC"
        Me.TXT_IN_I_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_I_1st_FRC.TabIndex = 35
        Me.TXT_IN_I_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN_I_Forced_low
        '
        Me.LB_IN_I_Forced_low.Location = New System.Drawing.Point(4, 19)
        Me.LB_IN_I_Forced_low.Name = "LB_IN_I_Forced_low"
        Me.LB_IN_I_Forced_low.Size = New System.Drawing.Size(105, 20)
        Me.LB_IN_I_Forced_low.TabIndex = 36
        Me.LB_IN_I_Forced_low.Text = "Forced Low [100nA]"
        Me.LB_IN_I_Forced_low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_HighVoltage
        '
        Me.GB_HighVoltage.Controls.Add(Me.LB_IN_VH_Measured_high)
        Me.GB_HighVoltage.Controls.Add(Me.TXT_IN_VH_2nd_MEAS)
        Me.GB_HighVoltage.Controls.Add(Me.TXT_IN_VH_2nd_FRC)
        Me.GB_HighVoltage.Controls.Add(Me.LB_IN_VH_Measured_low)
        Me.GB_HighVoltage.Controls.Add(Me.TXT_IN_VH_1st_MEAS)
        Me.GB_HighVoltage.Controls.Add(Me.LB_IN_VH_Forced_high)
        Me.GB_HighVoltage.Controls.Add(Me.TXT_IN_VH_1st_FRC)
        Me.GB_HighVoltage.Controls.Add(Me.LB_IN_VH_Forced_low)
        Me.GB_HighVoltage.Location = New System.Drawing.Point(7, 14)
        Me.GB_HighVoltage.Name = "GB_HighVoltage"
        Me.GB_HighVoltage.Size = New System.Drawing.Size(330, 80)
        Me.GB_HighVoltage.TabIndex = 69
        Me.GB_HighVoltage.TabStop = False
        Me.GB_HighVoltage.Text = "Voltage [± 12V]"
        '
        'LB_IN_VH_Measured_high
        '
        Me.LB_IN_VH_Measured_high.Location = New System.Drawing.Point(166, 42)
        Me.LB_IN_VH_Measured_high.Name = "LB_IN_VH_Measured_high"
        Me.LB_IN_VH_Measured_high.Size = New System.Drawing.Size(104, 20)
        Me.LB_IN_VH_Measured_high.TabIndex = 41
        Me.LB_IN_VH_Measured_high.Text = "Meas. High [100µV]"
        Me.LB_IN_VH_Measured_high.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_VH_2nd_MEAS
        '
        Me.TXT_IN_VH_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_VH_2nd_MEAS.Location = New System.Drawing.Point(270, 42)
        Me.TXT_IN_VH_2nd_MEAS.Name = "TXT_IN_VH_2nd_MEAS"
        Me.TXT_IN_VH_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_VH_2nd_MEAS.TabIndex = 40
        Me.TXT_IN_VH_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN_VH_2nd_FRC
        '
        Me.TXT_IN_VH_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN_VH_2nd_FRC.Location = New System.Drawing.Point(110, 42)
        Me.TXT_IN_VH_2nd_FRC.Name = "TXT_IN_VH_2nd_FRC"
        Me.TXT_IN_VH_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_VH_2nd_FRC.TabIndex = 38
        Me.TXT_IN_VH_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN_VH_Measured_low
        '
        Me.LB_IN_VH_Measured_low.Location = New System.Drawing.Point(166, 19)
        Me.LB_IN_VH_Measured_low.Name = "LB_IN_VH_Measured_low"
        Me.LB_IN_VH_Measured_low.Size = New System.Drawing.Size(99, 20)
        Me.LB_IN_VH_Measured_low.TabIndex = 37
        Me.LB_IN_VH_Measured_low.Text = "Meas. Low [100µV]"
        Me.LB_IN_VH_Measured_low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_VH_1st_MEAS
        '
        Me.TXT_IN_VH_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN_VH_1st_MEAS.Location = New System.Drawing.Point(270, 19)
        Me.TXT_IN_VH_1st_MEAS.Name = "TXT_IN_VH_1st_MEAS"
        Me.TXT_IN_VH_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_VH_1st_MEAS.TabIndex = 34
        Me.TXT_IN_VH_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN_VH_Forced_high
        '
        Me.LB_IN_VH_Forced_high.Location = New System.Drawing.Point(5, 42)
        Me.LB_IN_VH_Forced_high.Name = "LB_IN_VH_Forced_high"
        Me.LB_IN_VH_Forced_high.Size = New System.Drawing.Size(105, 20)
        Me.LB_IN_VH_Forced_high.TabIndex = 39
        Me.LB_IN_VH_Forced_high.Text = "Forced High [100µV]"
        Me.LB_IN_VH_Forced_high.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN_VH_1st_FRC
        '
        Me.TXT_IN_VH_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN_VH_1st_FRC.Location = New System.Drawing.Point(110, 18)
        Me.TXT_IN_VH_1st_FRC.Name = "TXT_IN_VH_1st_FRC"
        Me.TXT_IN_VH_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN_VH_1st_FRC.TabIndex = 35
        Me.TXT_IN_VH_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN_VH_Forced_low
        '
        Me.LB_IN_VH_Forced_low.Location = New System.Drawing.Point(5, 19)
        Me.LB_IN_VH_Forced_low.Name = "LB_IN_VH_Forced_low"
        Me.LB_IN_VH_Forced_low.Size = New System.Drawing.Size(105, 20)
        Me.LB_IN_VH_Forced_low.TabIndex = 36
        Me.LB_IN_VH_Forced_low.Text = "Forced Low [100µV]"
        Me.LB_IN_VH_Forced_low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pnl_Calibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Input_Calibration)
        Me.Controls.Add(Me.GB_Output_Calibration)
        Me.Name = "Pnl_Calibration"
        Me.Size = New System.Drawing.Size(720, 350)
        Me.GB_Output_Calibration.ResumeLayout(False)
        Me.GB_Out_Current_Calibration.ResumeLayout(False)
        Me.GB_Out_Current_Calibration.PerformLayout()
        Me.GB_Input_Calibration.ResumeLayout(False)
        Me.GB_Input_Calibration.PerformLayout()
        Me.GB_Current.ResumeLayout(False)
        Me.GB_Current.PerformLayout()
        Me.GB_HighVoltage.ResumeLayout(False)
        Me.GB_HighVoltage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Output_Calibration As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Out_Current_Calibration As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Out_Meas_High_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Meas_Low_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_High_Out_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Forced_Low_Out1 As System.Windows.Forms.Label
    Friend WithEvents GB_Input_Calibration As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Current As System.Windows.Forms.GroupBox
    Friend WithEvents LB_IN_I_Measured_high As System.Windows.Forms.Label
    Public WithEvents TXT_IN_I_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN_I_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN_I_Measured_low As System.Windows.Forms.Label
    Public WithEvents TXT_IN_I_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN_I_Forced_high As System.Windows.Forms.Label
    Public WithEvents TXT_IN_I_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN_I_Forced_low As System.Windows.Forms.Label
    Friend WithEvents GB_HighVoltage As System.Windows.Forms.GroupBox
    Friend WithEvents LB_IN_VH_Measured_high As System.Windows.Forms.Label
    Public WithEvents TXT_IN_VH_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN_VH_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN_VH_Measured_low As System.Windows.Forms.Label
    Public WithEvents TXT_IN_VH_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN_VH_Forced_high As System.Windows.Forms.Label
    Public WithEvents TXT_IN_VH_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN_VH_Forced_low As System.Windows.Forms.Label
    Friend WithEvents BT_Input_calibration As System.Windows.Forms.Button
    Friend WithEvents RB_Current As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Voltage As System.Windows.Forms.RadioButton
    Friend WithEvents BT_Output_calibration As System.Windows.Forms.Button
End Class
