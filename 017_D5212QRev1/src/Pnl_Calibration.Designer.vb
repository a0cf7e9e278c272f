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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GB_Outputs_Calibration = New System.Windows.Forms.GroupBox()
        Me.RB_OUT4 = New System.Windows.Forms.RadioButton()
        Me.RB_OUT3 = New System.Windows.Forms.RadioButton()
        Me.RB_OUT2 = New System.Windows.Forms.RadioButton()
        Me.RB_OUT1 = New System.Windows.Forms.RadioButton()
        Me.GB_OUT4 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TXT_OUT4_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT4_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT4_1st_FRC = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TXT_OUT4_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.GB_OUT3 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TXT_OUT3_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT3_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT3_1st_FRC = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TXT_OUT3_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.GB_OUT2 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TXT_OUT2_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT2_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT2_1st_FRC = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TXT_OUT2_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.BT_Output_calibration = New System.Windows.Forms.Button()
        Me.GB_OUT1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Out_Meas_High_Out1 = New System.Windows.Forms.Label()
        Me.lbl_Out_Forced_Low_Out1 = New System.Windows.Forms.Label()
        Me.TXT_OUT1_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT1_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_OUT1_1st_FRC = New System.Windows.Forms.TextBox()
        Me.lbl_Forced_High_Out_Out1 = New System.Windows.Forms.Label()
        Me.lbl_Out_Meas_Low_Out1 = New System.Windows.Forms.Label()
        Me.TXT_OUT1_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.GB_Inputs_Calibration = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RB_IN4 = New System.Windows.Forms.RadioButton()
        Me.RB_IN3 = New System.Windows.Forms.RadioButton()
        Me.RB_IN2 = New System.Windows.Forms.RadioButton()
        Me.RB_IN1 = New System.Windows.Forms.RadioButton()
        Me.GB_IN4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT_IN4_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_IN4_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_IN4_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXT_IN4_1st_FRC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BT_Input_calibration = New System.Windows.Forms.Button()
        Me.GB_IN2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_IN2_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_IN2_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_IN2_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT_IN2_1st_FRC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GB_IN3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_IN3_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_IN3_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXT_IN3_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXT_IN3_1st_FRC = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GB_IN1 = New System.Windows.Forms.GroupBox()
        Me.LB_IN1_Measured_high = New System.Windows.Forms.Label()
        Me.TXT_IN1_2nd_MEAS = New System.Windows.Forms.TextBox()
        Me.TXT_IN1_2nd_FRC = New System.Windows.Forms.TextBox()
        Me.LB_IN1_Measured_low = New System.Windows.Forms.Label()
        Me.TXT_IN1_1st_MEAS = New System.Windows.Forms.TextBox()
        Me.LB_IN1_Forced_high = New System.Windows.Forms.Label()
        Me.TXT_IN1_1st_FRC = New System.Windows.Forms.TextBox()
        Me.LB_IN1_Forced_low = New System.Windows.Forms.Label()
        Me.GB_Outputs_Calibration.SuspendLayout()
        Me.GB_OUT4.SuspendLayout()
        Me.GB_OUT3.SuspendLayout()
        Me.GB_OUT2.SuspendLayout()
        Me.GB_OUT1.SuspendLayout()
        Me.GB_Inputs_Calibration.SuspendLayout()
        Me.GB_IN4.SuspendLayout()
        Me.GB_IN2.SuspendLayout()
        Me.GB_IN3.SuspendLayout()
        Me.GB_IN1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Outputs_Calibration
        '
        Me.GB_Outputs_Calibration.Controls.Add(Me.RB_OUT4)
        Me.GB_Outputs_Calibration.Controls.Add(Me.RB_OUT3)
        Me.GB_Outputs_Calibration.Controls.Add(Me.RB_OUT2)
        Me.GB_Outputs_Calibration.Controls.Add(Me.RB_OUT1)
        Me.GB_Outputs_Calibration.Controls.Add(Me.GB_OUT4)
        Me.GB_Outputs_Calibration.Controls.Add(Me.GB_OUT3)
        Me.GB_Outputs_Calibration.Controls.Add(Me.GB_OUT2)
        Me.GB_Outputs_Calibration.Controls.Add(Me.BT_Output_calibration)
        Me.GB_Outputs_Calibration.Controls.Add(Me.GB_OUT1)
        Me.GB_Outputs_Calibration.Location = New System.Drawing.Point(383, 3)
        Me.GB_Outputs_Calibration.Name = "GB_Outputs_Calibration"
        Me.GB_Outputs_Calibration.Size = New System.Drawing.Size(345, 394)
        Me.GB_Outputs_Calibration.TabIndex = 75
        Me.GB_Outputs_Calibration.TabStop = False
        Me.GB_Outputs_Calibration.Text = "Outputs calibration"
        '
        'RB_OUT4
        '
        Me.RB_OUT4.AutoSize = True
        Me.RB_OUT4.Location = New System.Drawing.Point(7, 328)
        Me.RB_OUT4.Name = "RB_OUT4"
        Me.RB_OUT4.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT4.TabIndex = 84
        Me.RB_OUT4.Text = "Output 4"
        Me.RB_OUT4.UseVisualStyleBackColor = True
        '
        'RB_OUT3
        '
        Me.RB_OUT3.AutoSize = True
        Me.RB_OUT3.Location = New System.Drawing.Point(7, 309)
        Me.RB_OUT3.Name = "RB_OUT3"
        Me.RB_OUT3.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT3.TabIndex = 83
        Me.RB_OUT3.Text = "Output 3"
        Me.RB_OUT3.UseVisualStyleBackColor = True
        '
        'RB_OUT2
        '
        Me.RB_OUT2.AutoSize = True
        Me.RB_OUT2.Location = New System.Drawing.Point(7, 290)
        Me.RB_OUT2.Name = "RB_OUT2"
        Me.RB_OUT2.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT2.TabIndex = 82
        Me.RB_OUT2.Text = "Output 2"
        Me.RB_OUT2.UseVisualStyleBackColor = True
        '
        'RB_OUT1
        '
        Me.RB_OUT1.AutoSize = True
        Me.RB_OUT1.Checked = True
        Me.RB_OUT1.Location = New System.Drawing.Point(7, 271)
        Me.RB_OUT1.Name = "RB_OUT1"
        Me.RB_OUT1.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT1.TabIndex = 81
        Me.RB_OUT1.TabStop = True
        Me.RB_OUT1.Text = "Output 1"
        Me.RB_OUT1.UseVisualStyleBackColor = True
        '
        'GB_OUT4
        '
        Me.GB_OUT4.Controls.Add(Me.Label17)
        Me.GB_OUT4.Controls.Add(Me.Label18)
        Me.GB_OUT4.Controls.Add(Me.TXT_OUT4_1st_MEAS)
        Me.GB_OUT4.Controls.Add(Me.TXT_OUT4_2nd_MEAS)
        Me.GB_OUT4.Controls.Add(Me.TXT_OUT4_1st_FRC)
        Me.GB_OUT4.Controls.Add(Me.Label19)
        Me.GB_OUT4.Controls.Add(Me.Label20)
        Me.GB_OUT4.Controls.Add(Me.TXT_OUT4_2nd_FRC)
        Me.GB_OUT4.Location = New System.Drawing.Point(7, 206)
        Me.GB_OUT4.Name = "GB_OUT4"
        Me.GB_OUT4.Size = New System.Drawing.Size(330, 63)
        Me.GB_OUT4.TabIndex = 71
        Me.GB_OUT4.TabStop = False
        Me.GB_OUT4.Text = "Output 4 -Current [4 ÷ 20 mA]"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(166, 37)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 20)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "Meas. High [100nA]"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(4, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 20)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Forced Low [100nA]"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT4_1st_MEAS
        '
        Me.TXT_OUT4_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT4_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_OUT4_1st_MEAS.Name = "TXT_OUT4_1st_MEAS"
        Me.TXT_OUT4_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT4_1st_MEAS.TabIndex = 34
        Me.TXT_OUT4_1st_MEAS.Text = "40000"
        Me.TXT_OUT4_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT4_2nd_MEAS
        '
        Me.TXT_OUT4_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT4_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_OUT4_2nd_MEAS.Name = "TXT_OUT4_2nd_MEAS"
        Me.TXT_OUT4_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT4_2nd_MEAS.TabIndex = 40
        Me.TXT_OUT4_2nd_MEAS.Text = "200000"
        Me.TXT_OUT4_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT4_1st_FRC
        '
        Me.TXT_OUT4_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT4_1st_FRC.Location = New System.Drawing.Point(109, 15)
        Me.TXT_OUT4_1st_FRC.Name = "TXT_OUT4_1st_FRC"
        Me.TXT_OUT4_1st_FRC.ReadOnly = True
        Me.TXT_OUT4_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT4_1st_FRC.TabIndex = 35
        Me.TXT_OUT4_1st_FRC.Text = "40000"
        Me.TXT_OUT4_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(4, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 20)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Forced High [100nA]"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(165, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 20)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Meas. Low [100nA]"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT4_2nd_FRC
        '
        Me.TXT_OUT4_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT4_2nd_FRC.Location = New System.Drawing.Point(109, 37)
        Me.TXT_OUT4_2nd_FRC.Name = "TXT_OUT4_2nd_FRC"
        Me.TXT_OUT4_2nd_FRC.ReadOnly = True
        Me.TXT_OUT4_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT4_2nd_FRC.TabIndex = 38
        Me.TXT_OUT4_2nd_FRC.Text = "200000"
        Me.TXT_OUT4_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_OUT3
        '
        Me.GB_OUT3.Controls.Add(Me.Label21)
        Me.GB_OUT3.Controls.Add(Me.Label22)
        Me.GB_OUT3.Controls.Add(Me.TXT_OUT3_1st_MEAS)
        Me.GB_OUT3.Controls.Add(Me.TXT_OUT3_2nd_MEAS)
        Me.GB_OUT3.Controls.Add(Me.TXT_OUT3_1st_FRC)
        Me.GB_OUT3.Controls.Add(Me.Label23)
        Me.GB_OUT3.Controls.Add(Me.Label24)
        Me.GB_OUT3.Controls.Add(Me.TXT_OUT3_2nd_FRC)
        Me.GB_OUT3.Location = New System.Drawing.Point(6, 141)
        Me.GB_OUT3.Name = "GB_OUT3"
        Me.GB_OUT3.Size = New System.Drawing.Size(330, 63)
        Me.GB_OUT3.TabIndex = 70
        Me.GB_OUT3.TabStop = False
        Me.GB_OUT3.Text = "Output 3 -Current [4 ÷ 20 mA]"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(166, 37)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 20)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Meas. High [100nA]"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(4, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(105, 20)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Forced Low [100nA]"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT3_1st_MEAS
        '
        Me.TXT_OUT3_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT3_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_OUT3_1st_MEAS.Name = "TXT_OUT3_1st_MEAS"
        Me.TXT_OUT3_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT3_1st_MEAS.TabIndex = 34
        Me.TXT_OUT3_1st_MEAS.Text = "40000"
        Me.TXT_OUT3_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT3_2nd_MEAS
        '
        Me.TXT_OUT3_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT3_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_OUT3_2nd_MEAS.Name = "TXT_OUT3_2nd_MEAS"
        Me.TXT_OUT3_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT3_2nd_MEAS.TabIndex = 40
        Me.TXT_OUT3_2nd_MEAS.Text = "200000"
        Me.TXT_OUT3_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT3_1st_FRC
        '
        Me.TXT_OUT3_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT3_1st_FRC.Location = New System.Drawing.Point(109, 15)
        Me.TXT_OUT3_1st_FRC.Name = "TXT_OUT3_1st_FRC"
        Me.TXT_OUT3_1st_FRC.ReadOnly = True
        Me.TXT_OUT3_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT3_1st_FRC.TabIndex = 35
        Me.TXT_OUT3_1st_FRC.Text = "40000"
        Me.TXT_OUT3_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(4, 37)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 20)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "Forced High [100nA]"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(165, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 20)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = "Meas. Low [100nA]"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT3_2nd_FRC
        '
        Me.TXT_OUT3_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT3_2nd_FRC.Location = New System.Drawing.Point(109, 37)
        Me.TXT_OUT3_2nd_FRC.Name = "TXT_OUT3_2nd_FRC"
        Me.TXT_OUT3_2nd_FRC.ReadOnly = True
        Me.TXT_OUT3_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT3_2nd_FRC.TabIndex = 38
        Me.TXT_OUT3_2nd_FRC.Text = "200000"
        Me.TXT_OUT3_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_OUT2
        '
        Me.GB_OUT2.Controls.Add(Me.Label13)
        Me.GB_OUT2.Controls.Add(Me.Label14)
        Me.GB_OUT2.Controls.Add(Me.TXT_OUT2_1st_MEAS)
        Me.GB_OUT2.Controls.Add(Me.TXT_OUT2_2nd_MEAS)
        Me.GB_OUT2.Controls.Add(Me.TXT_OUT2_1st_FRC)
        Me.GB_OUT2.Controls.Add(Me.Label15)
        Me.GB_OUT2.Controls.Add(Me.Label16)
        Me.GB_OUT2.Controls.Add(Me.TXT_OUT2_2nd_FRC)
        Me.GB_OUT2.Location = New System.Drawing.Point(7, 76)
        Me.GB_OUT2.Name = "GB_OUT2"
        Me.GB_OUT2.Size = New System.Drawing.Size(330, 63)
        Me.GB_OUT2.TabIndex = 69
        Me.GB_OUT2.TabStop = False
        Me.GB_OUT2.Text = "Output 2 -Current [4 ÷ 20 mA]"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(166, 37)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 20)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Meas. High [100nA]"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(4, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 20)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Forced Low [100nA]"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT2_1st_MEAS
        '
        Me.TXT_OUT2_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT2_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_OUT2_1st_MEAS.Name = "TXT_OUT2_1st_MEAS"
        Me.TXT_OUT2_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT2_1st_MEAS.TabIndex = 34
        Me.TXT_OUT2_1st_MEAS.Text = "40000"
        Me.TXT_OUT2_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT2_2nd_MEAS
        '
        Me.TXT_OUT2_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT2_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_OUT2_2nd_MEAS.Name = "TXT_OUT2_2nd_MEAS"
        Me.TXT_OUT2_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT2_2nd_MEAS.TabIndex = 40
        Me.TXT_OUT2_2nd_MEAS.Text = "200000"
        Me.TXT_OUT2_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT2_1st_FRC
        '
        Me.TXT_OUT2_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT2_1st_FRC.Location = New System.Drawing.Point(109, 15)
        Me.TXT_OUT2_1st_FRC.Name = "TXT_OUT2_1st_FRC"
        Me.TXT_OUT2_1st_FRC.ReadOnly = True
        Me.TXT_OUT2_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT2_1st_FRC.TabIndex = 35
        Me.TXT_OUT2_1st_FRC.Text = "40000"
        Me.TXT_OUT2_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(4, 37)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 20)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Forced High [100nA]"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(165, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 20)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Meas. Low [100nA]"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT2_2nd_FRC
        '
        Me.TXT_OUT2_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT2_2nd_FRC.Location = New System.Drawing.Point(109, 37)
        Me.TXT_OUT2_2nd_FRC.Name = "TXT_OUT2_2nd_FRC"
        Me.TXT_OUT2_2nd_FRC.ReadOnly = True
        Me.TXT_OUT2_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT2_2nd_FRC.TabIndex = 38
        Me.TXT_OUT2_2nd_FRC.Text = "200000"
        Me.TXT_OUT2_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT_Output_calibration
        '
        Me.BT_Output_calibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Output_calibration.Location = New System.Drawing.Point(7, 347)
        Me.BT_Output_calibration.Name = "BT_Output_calibration"
        Me.BT_Output_calibration.Size = New System.Drawing.Size(99, 35)
        Me.BT_Output_calibration.TabIndex = 77
        Me.BT_Output_calibration.Text = "Calibrate"
        Me.BT_Output_calibration.UseVisualStyleBackColor = True
        '
        'GB_OUT1
        '
        Me.GB_OUT1.Controls.Add(Me.lbl_Out_Meas_High_Out1)
        Me.GB_OUT1.Controls.Add(Me.lbl_Out_Forced_Low_Out1)
        Me.GB_OUT1.Controls.Add(Me.TXT_OUT1_1st_MEAS)
        Me.GB_OUT1.Controls.Add(Me.TXT_OUT1_2nd_MEAS)
        Me.GB_OUT1.Controls.Add(Me.TXT_OUT1_1st_FRC)
        Me.GB_OUT1.Controls.Add(Me.lbl_Forced_High_Out_Out1)
        Me.GB_OUT1.Controls.Add(Me.lbl_Out_Meas_Low_Out1)
        Me.GB_OUT1.Controls.Add(Me.TXT_OUT1_2nd_FRC)
        Me.GB_OUT1.Location = New System.Drawing.Point(6, 11)
        Me.GB_OUT1.Name = "GB_OUT1"
        Me.GB_OUT1.Size = New System.Drawing.Size(330, 63)
        Me.GB_OUT1.TabIndex = 68
        Me.GB_OUT1.TabStop = False
        Me.GB_OUT1.Text = "Output 1 -Current [4 ÷ 20 mA]"
        '
        'lbl_Out_Meas_High_Out1
        '
        Me.lbl_Out_Meas_High_Out1.Location = New System.Drawing.Point(166, 37)
        Me.lbl_Out_Meas_High_Out1.Name = "lbl_Out_Meas_High_Out1"
        Me.lbl_Out_Meas_High_Out1.Size = New System.Drawing.Size(104, 20)
        Me.lbl_Out_Meas_High_Out1.TabIndex = 41
        Me.lbl_Out_Meas_High_Out1.Text = "Meas. High [100nA]"
        Me.lbl_Out_Meas_High_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Out_Forced_Low_Out1
        '
        Me.lbl_Out_Forced_Low_Out1.Location = New System.Drawing.Point(4, 16)
        Me.lbl_Out_Forced_Low_Out1.Name = "lbl_Out_Forced_Low_Out1"
        Me.lbl_Out_Forced_Low_Out1.Size = New System.Drawing.Size(105, 20)
        Me.lbl_Out_Forced_Low_Out1.TabIndex = 36
        Me.lbl_Out_Forced_Low_Out1.Text = "Forced Low [100nA]"
        Me.lbl_Out_Forced_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT1_1st_MEAS
        '
        Me.TXT_OUT1_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT1_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_OUT1_1st_MEAS.Name = "TXT_OUT1_1st_MEAS"
        Me.TXT_OUT1_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT1_1st_MEAS.TabIndex = 34
        Me.TXT_OUT1_1st_MEAS.Text = "40000"
        Me.TXT_OUT1_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT1_2nd_MEAS
        '
        Me.TXT_OUT1_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_OUT1_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_OUT1_2nd_MEAS.Name = "TXT_OUT1_2nd_MEAS"
        Me.TXT_OUT1_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT1_2nd_MEAS.TabIndex = 40
        Me.TXT_OUT1_2nd_MEAS.Text = "200000"
        Me.TXT_OUT1_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_OUT1_1st_FRC
        '
        Me.TXT_OUT1_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT1_1st_FRC.Location = New System.Drawing.Point(109, 15)
        Me.TXT_OUT1_1st_FRC.Name = "TXT_OUT1_1st_FRC"
        Me.TXT_OUT1_1st_FRC.ReadOnly = True
        Me.TXT_OUT1_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT1_1st_FRC.TabIndex = 35
        Me.TXT_OUT1_1st_FRC.Text = "40000"
        Me.TXT_OUT1_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Forced_High_Out_Out1
        '
        Me.lbl_Forced_High_Out_Out1.Location = New System.Drawing.Point(4, 37)
        Me.lbl_Forced_High_Out_Out1.Name = "lbl_Forced_High_Out_Out1"
        Me.lbl_Forced_High_Out_Out1.Size = New System.Drawing.Size(105, 20)
        Me.lbl_Forced_High_Out_Out1.TabIndex = 39
        Me.lbl_Forced_High_Out_Out1.Text = "Forced High [100nA]"
        Me.lbl_Forced_High_Out_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Out_Meas_Low_Out1
        '
        Me.lbl_Out_Meas_Low_Out1.Location = New System.Drawing.Point(165, 16)
        Me.lbl_Out_Meas_Low_Out1.Name = "lbl_Out_Meas_Low_Out1"
        Me.lbl_Out_Meas_Low_Out1.Size = New System.Drawing.Size(100, 20)
        Me.lbl_Out_Meas_Low_Out1.TabIndex = 37
        Me.lbl_Out_Meas_Low_Out1.Text = "Meas. Low [100nA]"
        Me.lbl_Out_Meas_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_OUT1_2nd_FRC
        '
        Me.TXT_OUT1_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_OUT1_2nd_FRC.Location = New System.Drawing.Point(109, 37)
        Me.TXT_OUT1_2nd_FRC.Name = "TXT_OUT1_2nd_FRC"
        Me.TXT_OUT1_2nd_FRC.ReadOnly = True
        Me.TXT_OUT1_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_OUT1_2nd_FRC.TabIndex = 38
        Me.TXT_OUT1_2nd_FRC.Text = "200000"
        Me.TXT_OUT1_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_Inputs_Calibration
        '
        Me.GB_Inputs_Calibration.Controls.Add(Me.TextBox1)
        Me.GB_Inputs_Calibration.Controls.Add(Me.RB_IN4)
        Me.GB_Inputs_Calibration.Controls.Add(Me.RB_IN3)
        Me.GB_Inputs_Calibration.Controls.Add(Me.RB_IN2)
        Me.GB_Inputs_Calibration.Controls.Add(Me.RB_IN1)
        Me.GB_Inputs_Calibration.Controls.Add(Me.GB_IN4)
        Me.GB_Inputs_Calibration.Controls.Add(Me.BT_Input_calibration)
        Me.GB_Inputs_Calibration.Controls.Add(Me.GB_IN2)
        Me.GB_Inputs_Calibration.Controls.Add(Me.GB_IN3)
        Me.GB_Inputs_Calibration.Controls.Add(Me.GB_IN1)
        Me.GB_Inputs_Calibration.Location = New System.Drawing.Point(23, 3)
        Me.GB_Inputs_Calibration.Name = "GB_Inputs_Calibration"
        Me.GB_Inputs_Calibration.Size = New System.Drawing.Size(345, 394)
        Me.GB_Inputs_Calibration.TabIndex = 76
        Me.GB_Inputs_Calibration.TabStop = False
        Me.GB_Inputs_Calibration.Text = "Inputs calibration"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(148, 347)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 81
        '
        'RB_IN4
        '
        Me.RB_IN4.AutoSize = True
        Me.RB_IN4.Location = New System.Drawing.Point(7, 328)
        Me.RB_IN4.Name = "RB_IN4"
        Me.RB_IN4.Size = New System.Drawing.Size(58, 17)
        Me.RB_IN4.TabIndex = 80
        Me.RB_IN4.Text = "Input 4"
        Me.RB_IN4.UseVisualStyleBackColor = True
        '
        'RB_IN3
        '
        Me.RB_IN3.AutoSize = True
        Me.RB_IN3.Location = New System.Drawing.Point(7, 309)
        Me.RB_IN3.Name = "RB_IN3"
        Me.RB_IN3.Size = New System.Drawing.Size(58, 17)
        Me.RB_IN3.TabIndex = 79
        Me.RB_IN3.Text = "Input 3"
        Me.RB_IN3.UseVisualStyleBackColor = True
        '
        'RB_IN2
        '
        Me.RB_IN2.AutoSize = True
        Me.RB_IN2.Location = New System.Drawing.Point(7, 290)
        Me.RB_IN2.Name = "RB_IN2"
        Me.RB_IN2.Size = New System.Drawing.Size(58, 17)
        Me.RB_IN2.TabIndex = 78
        Me.RB_IN2.Text = "Input 2"
        Me.RB_IN2.UseVisualStyleBackColor = True
        '
        'RB_IN1
        '
        Me.RB_IN1.AutoSize = True
        Me.RB_IN1.Checked = True
        Me.RB_IN1.Location = New System.Drawing.Point(7, 271)
        Me.RB_IN1.Name = "RB_IN1"
        Me.RB_IN1.Size = New System.Drawing.Size(58, 17)
        Me.RB_IN1.TabIndex = 77
        Me.RB_IN1.TabStop = True
        Me.RB_IN1.Text = "Input 1"
        Me.RB_IN1.UseVisualStyleBackColor = True
        '
        'GB_IN4
        '
        Me.GB_IN4.Controls.Add(Me.Label5)
        Me.GB_IN4.Controls.Add(Me.TXT_IN4_2nd_MEAS)
        Me.GB_IN4.Controls.Add(Me.TXT_IN4_2nd_FRC)
        Me.GB_IN4.Controls.Add(Me.Label6)
        Me.GB_IN4.Controls.Add(Me.TXT_IN4_1st_MEAS)
        Me.GB_IN4.Controls.Add(Me.Label7)
        Me.GB_IN4.Controls.Add(Me.TXT_IN4_1st_FRC)
        Me.GB_IN4.Controls.Add(Me.Label8)
        Me.GB_IN4.Enabled = False
        Me.GB_IN4.Location = New System.Drawing.Point(7, 206)
        Me.GB_IN4.Name = "GB_IN4"
        Me.GB_IN4.Size = New System.Drawing.Size(330, 63)
        Me.GB_IN4.TabIndex = 73
        Me.GB_IN4.TabStop = False
        Me.GB_IN4.Text = "Input 4 - Current [4 ÷ 20 mA]"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(166, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 20)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Meas. High[100nA]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN4_2nd_MEAS
        '
        Me.TXT_IN4_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN4_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_IN4_2nd_MEAS.Name = "TXT_IN4_2nd_MEAS"
        Me.TXT_IN4_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN4_2nd_MEAS.TabIndex = 40
        Me.TXT_IN4_2nd_MEAS.Text = "200000"
        Me.TXT_IN4_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN4_2nd_FRC
        '
        Me.TXT_IN4_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN4_2nd_FRC.Location = New System.Drawing.Point(107, 37)
        Me.TXT_IN4_2nd_FRC.Name = "TXT_IN4_2nd_FRC"
        Me.TXT_IN4_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN4_2nd_FRC.TabIndex = 38
        Me.TXT_IN4_2nd_FRC.Text = "200000"
        Me.TXT_IN4_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(165, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Meas. Low [100nA]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN4_1st_MEAS
        '
        Me.TXT_IN4_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN4_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_IN4_1st_MEAS.Name = "TXT_IN4_1st_MEAS"
        Me.TXT_IN4_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN4_1st_MEAS.TabIndex = 34
        Me.TXT_IN4_1st_MEAS.Text = "40000"
        Me.TXT_IN4_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 20)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Forced High[100nA]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN4_1st_FRC
        '
        Me.TXT_IN4_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN4_1st_FRC.Location = New System.Drawing.Point(107, 15)
        Me.TXT_IN4_1st_FRC.Name = "TXT_IN4_1st_FRC"
        Me.TXT_IN4_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN4_1st_FRC.TabIndex = 35
        Me.TXT_IN4_1st_FRC.Text = "40000"
        Me.TXT_IN4_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 20)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Forced Low [100nA]"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_Input_calibration
        '
        Me.BT_Input_calibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Input_calibration.Location = New System.Drawing.Point(7, 347)
        Me.BT_Input_calibration.Name = "BT_Input_calibration"
        Me.BT_Input_calibration.Size = New System.Drawing.Size(99, 35)
        Me.BT_Input_calibration.TabIndex = 76
        Me.BT_Input_calibration.Text = "Calibrate"
        Me.BT_Input_calibration.UseVisualStyleBackColor = True
        '
        'GB_IN2
        '
        Me.GB_IN2.Controls.Add(Me.Label1)
        Me.GB_IN2.Controls.Add(Me.TXT_IN2_2nd_MEAS)
        Me.GB_IN2.Controls.Add(Me.TXT_IN2_2nd_FRC)
        Me.GB_IN2.Controls.Add(Me.Label2)
        Me.GB_IN2.Controls.Add(Me.TXT_IN2_1st_MEAS)
        Me.GB_IN2.Controls.Add(Me.Label3)
        Me.GB_IN2.Controls.Add(Me.TXT_IN2_1st_FRC)
        Me.GB_IN2.Controls.Add(Me.Label4)
        Me.GB_IN2.Enabled = False
        Me.GB_IN2.Location = New System.Drawing.Point(7, 76)
        Me.GB_IN2.Name = "GB_IN2"
        Me.GB_IN2.Size = New System.Drawing.Size(330, 63)
        Me.GB_IN2.TabIndex = 71
        Me.GB_IN2.TabStop = False
        Me.GB_IN2.Text = "Input 2 - Current [4 ÷ 20 mA]"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(166, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Meas. High[100nA]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_2nd_MEAS
        '
        Me.TXT_IN2_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_IN2_2nd_MEAS.Name = "TXT_IN2_2nd_MEAS"
        Me.TXT_IN2_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_2nd_MEAS.TabIndex = 40
        Me.TXT_IN2_2nd_MEAS.Text = "200000"
        Me.TXT_IN2_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN2_2nd_FRC
        '
        Me.TXT_IN2_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_2nd_FRC.Location = New System.Drawing.Point(107, 37)
        Me.TXT_IN2_2nd_FRC.Name = "TXT_IN2_2nd_FRC"
        Me.TXT_IN2_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_2nd_FRC.TabIndex = 38
        Me.TXT_IN2_2nd_FRC.Text = "200000"
        Me.TXT_IN2_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(165, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Meas. Low [100nA]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_1st_MEAS
        '
        Me.TXT_IN2_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN2_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_IN2_1st_MEAS.Name = "TXT_IN2_1st_MEAS"
        Me.TXT_IN2_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_1st_MEAS.TabIndex = 34
        Me.TXT_IN2_1st_MEAS.Text = "40000"
        Me.TXT_IN2_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 20)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Forced High[100nA]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_1st_FRC
        '
        Me.TXT_IN2_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_1st_FRC.Location = New System.Drawing.Point(107, 15)
        Me.TXT_IN2_1st_FRC.Name = "TXT_IN2_1st_FRC"
        Me.TXT_IN2_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN2_1st_FRC.TabIndex = 35
        Me.TXT_IN2_1st_FRC.Text = "40000"
        Me.TXT_IN2_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 20)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Forced Low [100nA]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_IN3
        '
        Me.GB_IN3.Controls.Add(Me.Label9)
        Me.GB_IN3.Controls.Add(Me.TXT_IN3_2nd_MEAS)
        Me.GB_IN3.Controls.Add(Me.TXT_IN3_2nd_FRC)
        Me.GB_IN3.Controls.Add(Me.Label10)
        Me.GB_IN3.Controls.Add(Me.TXT_IN3_1st_MEAS)
        Me.GB_IN3.Controls.Add(Me.Label11)
        Me.GB_IN3.Controls.Add(Me.TXT_IN3_1st_FRC)
        Me.GB_IN3.Controls.Add(Me.Label12)
        Me.GB_IN3.Enabled = False
        Me.GB_IN3.Location = New System.Drawing.Point(7, 141)
        Me.GB_IN3.Name = "GB_IN3"
        Me.GB_IN3.Size = New System.Drawing.Size(330, 63)
        Me.GB_IN3.TabIndex = 72
        Me.GB_IN3.TabStop = False
        Me.GB_IN3.Text = "Input 3 - Current [4 ÷ 20 mA]"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(166, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 20)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Meas. High[100nA]"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN3_2nd_MEAS
        '
        Me.TXT_IN3_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN3_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_IN3_2nd_MEAS.Name = "TXT_IN3_2nd_MEAS"
        Me.TXT_IN3_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN3_2nd_MEAS.TabIndex = 40
        Me.TXT_IN3_2nd_MEAS.Text = "200000"
        Me.TXT_IN3_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN3_2nd_FRC
        '
        Me.TXT_IN3_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN3_2nd_FRC.Location = New System.Drawing.Point(107, 37)
        Me.TXT_IN3_2nd_FRC.Name = "TXT_IN3_2nd_FRC"
        Me.TXT_IN3_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN3_2nd_FRC.TabIndex = 38
        Me.TXT_IN3_2nd_FRC.Text = "200000"
        Me.TXT_IN3_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(165, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 20)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Meas. Low [100nA]"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN3_1st_MEAS
        '
        Me.TXT_IN3_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN3_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_IN3_1st_MEAS.Name = "TXT_IN3_1st_MEAS"
        Me.TXT_IN3_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN3_1st_MEAS.TabIndex = 34
        Me.TXT_IN3_1st_MEAS.Text = "40000"
        Me.TXT_IN3_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 20)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Forced High[100nA]"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN3_1st_FRC
        '
        Me.TXT_IN3_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN3_1st_FRC.Location = New System.Drawing.Point(107, 15)
        Me.TXT_IN3_1st_FRC.Name = "TXT_IN3_1st_FRC"
        Me.TXT_IN3_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN3_1st_FRC.TabIndex = 35
        Me.TXT_IN3_1st_FRC.Text = "40000"
        Me.TXT_IN3_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(4, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 20)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Forced Low [100nA]"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_IN1
        '
        Me.GB_IN1.Controls.Add(Me.LB_IN1_Measured_high)
        Me.GB_IN1.Controls.Add(Me.TXT_IN1_2nd_MEAS)
        Me.GB_IN1.Controls.Add(Me.TXT_IN1_2nd_FRC)
        Me.GB_IN1.Controls.Add(Me.LB_IN1_Measured_low)
        Me.GB_IN1.Controls.Add(Me.TXT_IN1_1st_MEAS)
        Me.GB_IN1.Controls.Add(Me.LB_IN1_Forced_high)
        Me.GB_IN1.Controls.Add(Me.TXT_IN1_1st_FRC)
        Me.GB_IN1.Controls.Add(Me.LB_IN1_Forced_low)
        Me.GB_IN1.Enabled = False
        Me.GB_IN1.Location = New System.Drawing.Point(7, 11)
        Me.GB_IN1.Name = "GB_IN1"
        Me.GB_IN1.Size = New System.Drawing.Size(330, 63)
        Me.GB_IN1.TabIndex = 70
        Me.GB_IN1.TabStop = False
        Me.GB_IN1.Text = "Input 1 - Current [4 ÷ 20 mA]"
        '
        'LB_IN1_Measured_high
        '
        Me.LB_IN1_Measured_high.Location = New System.Drawing.Point(166, 37)
        Me.LB_IN1_Measured_high.Name = "LB_IN1_Measured_high"
        Me.LB_IN1_Measured_high.Size = New System.Drawing.Size(104, 20)
        Me.LB_IN1_Measured_high.TabIndex = 41
        Me.LB_IN1_Measured_high.Text = "Meas. High[100nA]"
        Me.LB_IN1_Measured_high.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_2nd_MEAS
        '
        Me.TXT_IN1_2nd_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_2nd_MEAS.Location = New System.Drawing.Point(271, 37)
        Me.TXT_IN1_2nd_MEAS.Name = "TXT_IN1_2nd_MEAS"
        Me.TXT_IN1_2nd_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_2nd_MEAS.TabIndex = 40
        Me.TXT_IN1_2nd_MEAS.Text = "200000"
        Me.TXT_IN1_2nd_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_IN1_2nd_FRC
        '
        Me.TXT_IN1_2nd_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_2nd_FRC.Location = New System.Drawing.Point(107, 37)
        Me.TXT_IN1_2nd_FRC.Name = "TXT_IN1_2nd_FRC"
        Me.TXT_IN1_2nd_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_2nd_FRC.TabIndex = 38
        Me.TXT_IN1_2nd_FRC.Text = "200000"
        Me.TXT_IN1_2nd_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN1_Measured_low
        '
        Me.LB_IN1_Measured_low.Location = New System.Drawing.Point(165, 16)
        Me.LB_IN1_Measured_low.Name = "LB_IN1_Measured_low"
        Me.LB_IN1_Measured_low.Size = New System.Drawing.Size(100, 20)
        Me.LB_IN1_Measured_low.TabIndex = 37
        Me.LB_IN1_Measured_low.Text = "Meas. Low [100nA]"
        Me.LB_IN1_Measured_low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_1st_MEAS
        '
        Me.TXT_IN1_1st_MEAS.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_IN1_1st_MEAS.Location = New System.Drawing.Point(271, 16)
        Me.TXT_IN1_1st_MEAS.Name = "TXT_IN1_1st_MEAS"
        Me.TXT_IN1_1st_MEAS.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_1st_MEAS.TabIndex = 34
        Me.TXT_IN1_1st_MEAS.Text = "40000"
        Me.TXT_IN1_1st_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN1_Forced_high
        '
        Me.LB_IN1_Forced_high.Location = New System.Drawing.Point(4, 37)
        Me.LB_IN1_Forced_high.Name = "LB_IN1_Forced_high"
        Me.LB_IN1_Forced_high.Size = New System.Drawing.Size(105, 20)
        Me.LB_IN1_Forced_high.TabIndex = 39
        Me.LB_IN1_Forced_high.Text = "Forced High[100nA]"
        Me.LB_IN1_Forced_high.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_1st_FRC
        '
        Me.TXT_IN1_1st_FRC.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_1st_FRC.Location = New System.Drawing.Point(107, 15)
        Me.TXT_IN1_1st_FRC.Name = "TXT_IN1_1st_FRC"
        Me.TXT_IN1_1st_FRC.Size = New System.Drawing.Size(55, 20)
        Me.TXT_IN1_1st_FRC.TabIndex = 35
        Me.TXT_IN1_1st_FRC.Text = "40000"
        Me.TXT_IN1_1st_FRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_IN1_Forced_low
        '
        Me.LB_IN1_Forced_low.Location = New System.Drawing.Point(4, 16)
        Me.LB_IN1_Forced_low.Name = "LB_IN1_Forced_low"
        Me.LB_IN1_Forced_low.Size = New System.Drawing.Size(105, 20)
        Me.LB_IN1_Forced_low.TabIndex = 36
        Me.LB_IN1_Forced_low.Text = "Forced Low [100nA]"
        Me.LB_IN1_Forced_low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pnl_Calibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Inputs_Calibration)
        Me.Controls.Add(Me.GB_Outputs_Calibration)
        Me.Name = "Pnl_Calibration"
        Me.Size = New System.Drawing.Size(750, 400)
        Me.GB_Outputs_Calibration.ResumeLayout(False)
        Me.GB_Outputs_Calibration.PerformLayout()
        Me.GB_OUT4.ResumeLayout(False)
        Me.GB_OUT4.PerformLayout()
        Me.GB_OUT3.ResumeLayout(False)
        Me.GB_OUT3.PerformLayout()
        Me.GB_OUT2.ResumeLayout(False)
        Me.GB_OUT2.PerformLayout()
        Me.GB_OUT1.ResumeLayout(False)
        Me.GB_OUT1.PerformLayout()
        Me.GB_Inputs_Calibration.ResumeLayout(False)
        Me.GB_Inputs_Calibration.PerformLayout()
        Me.GB_IN4.ResumeLayout(False)
        Me.GB_IN4.PerformLayout()
        Me.GB_IN2.ResumeLayout(False)
        Me.GB_IN2.PerformLayout()
        Me.GB_IN3.ResumeLayout(False)
        Me.GB_IN3.PerformLayout()
        Me.GB_IN1.ResumeLayout(False)
        Me.GB_IN1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Outputs_Calibration As System.Windows.Forms.GroupBox
    Friend WithEvents GB_OUT1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Out_Meas_High_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT1_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT1_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Meas_Low_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT1_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Forced_High_Out_Out1 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT1_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Out_Forced_Low_Out1 As System.Windows.Forms.Label
    Friend WithEvents GB_Inputs_Calibration As System.Windows.Forms.GroupBox
    Friend WithEvents GB_IN1 As System.Windows.Forms.GroupBox
    Friend WithEvents LB_IN1_Measured_high As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN1_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN1_Measured_low As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN1_Forced_high As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents LB_IN1_Forced_low As System.Windows.Forms.Label
    Friend WithEvents BT_Input_calibration As System.Windows.Forms.Button
    Friend WithEvents BT_Output_calibration As System.Windows.Forms.Button
    Friend WithEvents RB_IN2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_IN1 As System.Windows.Forms.RadioButton
    Friend WithEvents GB_IN4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TXT_IN4_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN4_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TXT_IN4_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TXT_IN4_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GB_IN2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN2_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GB_IN3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TXT_IN3_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_IN3_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TXT_IN3_1st_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TXT_IN3_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RB_IN4 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_IN3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_OUT4 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_OUT3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_OUT2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_OUT1 As System.Windows.Forms.RadioButton
    Friend WithEvents GB_OUT4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT4_1st_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT4_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT4_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT4_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents GB_OUT3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT3_1st_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT3_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT3_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT3_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents GB_OUT2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT2_1st_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT2_2nd_MEAS As System.Windows.Forms.TextBox
    Public WithEvents TXT_OUT2_1st_FRC As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TXT_OUT2_2nd_FRC As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
