<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_5263_Rev0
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
    'Si può modificare in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pnl_5263_Rev0))
        Me.Tab_Debug = New System.Windows.Forms.TabPage()
        Me.GB_Settings = New System.Windows.Forms.GroupBox()
        Me.Lbl_Max_user_range = New System.Windows.Forms.Label()
        Me.BT_Start = New System.Windows.Forms.Button()
        Me.TXT_In_Max_user_range = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Lbl_In_speed_conversion = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TXT_Module_tag = New System.Windows.Forms.TextBox()
        Me.lbl_Input_High_Out1 = New System.Windows.Forms.Label()
        Me.CB_In_conversion_speed = New System.Windows.Forms.ComboBox()
        Me.lbl_Input_Low_Out1 = New System.Windows.Forms.Label()
        Me.Lbl_Tag = New System.Windows.Forms.Label()
        Me.TXT_In_DownScale = New System.Windows.Forms.TextBox()
        Me.TXT_Out_DownScale = New System.Windows.Forms.TextBox()
        Me.TXT_In_UpScale = New System.Windows.Forms.TextBox()
        Me.lbl_Output1_Low = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_Out_UpScale = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_Output1_High = New System.Windows.Forms.Label()
        Me.TXT_Out_UnderRange = New System.Windows.Forms.TextBox()
        Me.TXT_Out_OverRange = New System.Windows.Forms.TextBox()
        Me.GB_Switches = New System.Windows.Forms.GroupBox()
        Me.CBox_Alr_contact = New System.Windows.Forms.CheckBox()
        Me.CBox_Flt_on_bus = New System.Windows.Forms.CheckBox()
        Me.CBox_Red_Led = New System.Windows.Forms.CheckBox()
        Me.CBox_Green_Led = New System.Windows.Forms.CheckBox()
        Me.CBox_main_Switch = New System.Windows.Forms.CheckBox()
        Me.GB_Input_Debug = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Btn_Input_Calibration = New System.Windows.Forms.Button()
        Me.TXT_In_second_Meas = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TXT_In_second_Expected = New System.Windows.Forms.TextBox()
        Me.TXT_In_first_Meas = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TXT_In_first_Expected = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.IN_AVG = New System.Windows.Forms.TextBox()
        Me.TXT_In_value_full_div_scale = New System.Windows.Forms.TextBox()
        Me.CBox_Input_Switch = New System.Windows.Forms.CheckBox()
        Me.TXT_Input_forced_value = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TXT_Input_Virtual_Value = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GB_ModBus = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Txt_Modbus_error_counter = New System.Windows.Forms.TextBox()
        Me.GB_Output_Debug = New System.Windows.Forms.GroupBox()
        Me.GB_Output_Calibration = New System.Windows.Forms.GroupBox()
        Me.Btn_Output_Calibration = New System.Windows.Forms.Button()
        Me.TXT_Out_second_Meas = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TXT_Out_second_Expected = New System.Windows.Forms.TextBox()
        Me.TXT_Out_first_Meas = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_Out_first_Expected = New System.Windows.Forms.TextBox()
        Me.GB_OutputDebug = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OUT_AVG = New System.Windows.Forms.TextBox()
        Me.CBox_Output_Switch = New System.Windows.Forms.CheckBox()
        Me.TXT_Output_forced_value = New System.Windows.Forms.TextBox()
        Me.LBL_VirutalValue = New System.Windows.Forms.Label()
        Me.TXT_Output_Virtual_Value = New System.Windows.Forms.TextBox()
        Me.Lbl_ForcedValue = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.D5263S_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.D5263S_toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker_Calibration = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker_Linearity = New System.ComponentModel.BackgroundWorker()
        Me.TestBench = New D5263S_Rev0.TestBench()
        Me.Tab_Debug.SuspendLayout()
        Me.GB_Settings.SuspendLayout()
        Me.GB_Switches.SuspendLayout()
        Me.GB_Input_Debug.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GB_ModBus.SuspendLayout()
        Me.GB_Output_Debug.SuspendLayout()
        Me.GB_Output_Calibration.SuspendLayout()
        Me.GB_OutputDebug.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_Debug
        '
        Me.Tab_Debug.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Debug.Controls.Add(Me.GB_Settings)
        Me.Tab_Debug.Controls.Add(Me.GB_Switches)
        Me.Tab_Debug.Controls.Add(Me.GB_Input_Debug)
        Me.Tab_Debug.Controls.Add(Me.GB_ModBus)
        Me.Tab_Debug.Controls.Add(Me.GB_Output_Debug)
        Me.Tab_Debug.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Debug.Name = "Tab_Debug"
        Me.Tab_Debug.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Debug.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Debug.TabIndex = 3
        Me.Tab_Debug.Text = "Debug & Calibration"
        Me.Tab_Debug.UseVisualStyleBackColor = True
        '
        'GB_Settings
        '
        Me.GB_Settings.Controls.Add(Me.Lbl_Max_user_range)
        Me.GB_Settings.Controls.Add(Me.BT_Start)
        Me.GB_Settings.Controls.Add(Me.TXT_In_Max_user_range)
        Me.GB_Settings.Controls.Add(Me.Label30)
        Me.GB_Settings.Controls.Add(Me.Lbl_In_speed_conversion)
        Me.GB_Settings.Controls.Add(Me.Label29)
        Me.GB_Settings.Controls.Add(Me.TXT_Module_tag)
        Me.GB_Settings.Controls.Add(Me.lbl_Input_High_Out1)
        Me.GB_Settings.Controls.Add(Me.CB_In_conversion_speed)
        Me.GB_Settings.Controls.Add(Me.lbl_Input_Low_Out1)
        Me.GB_Settings.Controls.Add(Me.Lbl_Tag)
        Me.GB_Settings.Controls.Add(Me.TXT_In_DownScale)
        Me.GB_Settings.Controls.Add(Me.TXT_Out_DownScale)
        Me.GB_Settings.Controls.Add(Me.TXT_In_UpScale)
        Me.GB_Settings.Controls.Add(Me.lbl_Output1_Low)
        Me.GB_Settings.Controls.Add(Me.Label4)
        Me.GB_Settings.Controls.Add(Me.TXT_Out_UpScale)
        Me.GB_Settings.Controls.Add(Me.Label3)
        Me.GB_Settings.Controls.Add(Me.lbl_Output1_High)
        Me.GB_Settings.Controls.Add(Me.TXT_Out_UnderRange)
        Me.GB_Settings.Controls.Add(Me.TXT_Out_OverRange)
        Me.GB_Settings.Location = New System.Drawing.Point(16, 344)
        Me.GB_Settings.Name = "GB_Settings"
        Me.GB_Settings.Size = New System.Drawing.Size(746, 130)
        Me.GB_Settings.TabIndex = 158
        Me.GB_Settings.TabStop = False
        '
        'Lbl_Max_user_range
        '
        Me.Lbl_Max_user_range.Location = New System.Drawing.Point(10, 21)
        Me.Lbl_Max_user_range.Name = "Lbl_Max_user_range"
        Me.Lbl_Max_user_range.Size = New System.Drawing.Size(116, 20)
        Me.Lbl_Max_user_range.TabIndex = 135
        Me.Lbl_Max_user_range.Text = "Maximum weight (Div)"
        Me.Lbl_Max_user_range.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_Start
        '
        Me.BT_Start.Location = New System.Drawing.Point(655, 33)
        Me.BT_Start.Name = "BT_Start"
        Me.BT_Start.Size = New System.Drawing.Size(75, 64)
        Me.BT_Start.TabIndex = 157
        Me.BT_Start.Text = "Start"
        Me.BT_Start.UseVisualStyleBackColor = True
        '
        'TXT_In_Max_user_range
        '
        Me.TXT_In_Max_user_range.Location = New System.Drawing.Point(133, 22)
        Me.TXT_In_Max_user_range.MaxLength = 6
        Me.TXT_In_Max_user_range.Name = "TXT_In_Max_user_range"
        Me.TXT_In_Max_user_range.Size = New System.Drawing.Size(50, 20)
        Me.TXT_In_Max_user_range.TabIndex = 136
        Me.TXT_In_Max_user_range.Text = "500000"
        Me.TXT_In_Max_user_range.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(494, 43)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(25, 20)
        Me.Label30.TabIndex = 156
        Me.Label30.Text = "←"
        '
        'Lbl_In_speed_conversion
        '
        Me.Lbl_In_speed_conversion.AutoSize = True
        Me.Lbl_In_speed_conversion.Location = New System.Drawing.Point(10, 46)
        Me.Lbl_In_speed_conversion.Name = "Lbl_In_speed_conversion"
        Me.Lbl_In_speed_conversion.Size = New System.Drawing.Size(92, 13)
        Me.Lbl_In_speed_conversion.TabIndex = 140
        Me.Lbl_In_speed_conversion.Text = "Conversion speed"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(494, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(25, 20)
        Me.Label29.TabIndex = 155
        Me.Label29.Text = "←"
        '
        'TXT_Module_tag
        '
        Me.TXT_Module_tag.Location = New System.Drawing.Point(130, 81)
        Me.TXT_Module_tag.MaxLength = 16
        Me.TXT_Module_tag.Name = "TXT_Module_tag"
        Me.TXT_Module_tag.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Module_tag.TabIndex = 137
        Me.TXT_Module_tag.Text = "D5263S"
        Me.TXT_Module_tag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Input_High_Out1
        '
        Me.lbl_Input_High_Out1.AutoSize = True
        Me.lbl_Input_High_Out1.Location = New System.Drawing.Point(589, 45)
        Me.lbl_Input_High_Out1.Name = "lbl_Input_High_Out1"
        Me.lbl_Input_High_Out1.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Input_High_Out1.TabIndex = 154
        Me.lbl_Input_High_Out1.Text = "IN (Div)"
        Me.lbl_Input_High_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_In_conversion_speed
        '
        Me.CB_In_conversion_speed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_In_conversion_speed.FormattingEnabled = True
        Me.CB_In_conversion_speed.Items.AddRange(New Object() {"Slow[100ms]", "Fast [12.5ms]"})
        Me.CB_In_conversion_speed.Location = New System.Drawing.Point(132, 47)
        Me.CB_In_conversion_speed.MaxDropDownItems = 2
        Me.CB_In_conversion_speed.Name = "CB_In_conversion_speed"
        Me.CB_In_conversion_speed.Size = New System.Drawing.Size(90, 21)
        Me.CB_In_conversion_speed.TabIndex = 139
        '
        'lbl_Input_Low_Out1
        '
        Me.lbl_Input_Low_Out1.AutoSize = True
        Me.lbl_Input_Low_Out1.Location = New System.Drawing.Point(589, 20)
        Me.lbl_Input_Low_Out1.Name = "lbl_Input_Low_Out1"
        Me.lbl_Input_Low_Out1.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Input_Low_Out1.TabIndex = 153
        Me.lbl_Input_Low_Out1.Text = "IN (Div)"
        Me.lbl_Input_Low_Out1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Tag
        '
        Me.Lbl_Tag.AutoSize = True
        Me.Lbl_Tag.Location = New System.Drawing.Point(15, 81)
        Me.Lbl_Tag.Name = "Lbl_Tag"
        Me.Lbl_Tag.Size = New System.Drawing.Size(26, 13)
        Me.Lbl_Tag.TabIndex = 138
        Me.Lbl_Tag.Text = "Tag"
        '
        'TXT_In_DownScale
        '
        Me.TXT_In_DownScale.BackColor = System.Drawing.Color.White
        Me.TXT_In_DownScale.Location = New System.Drawing.Point(523, 17)
        Me.TXT_In_DownScale.MaxLength = 7
        Me.TXT_In_DownScale.Name = "TXT_In_DownScale"
        Me.TXT_In_DownScale.Size = New System.Drawing.Size(60, 20)
        Me.TXT_In_DownScale.TabIndex = 151
        Me.TXT_In_DownScale.Text = "-500000"
        Me.TXT_In_DownScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Out_DownScale
        '
        Me.TXT_Out_DownScale.BackColor = System.Drawing.Color.Silver
        Me.TXT_Out_DownScale.Location = New System.Drawing.Point(442, 17)
        Me.TXT_Out_DownScale.Name = "TXT_Out_DownScale"
        Me.TXT_Out_DownScale.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Out_DownScale.TabIndex = 142
        Me.TXT_Out_DownScale.Text = "-150000"
        Me.TXT_Out_DownScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_In_UpScale
        '
        Me.TXT_In_UpScale.BackColor = System.Drawing.Color.White
        Me.TXT_In_UpScale.Location = New System.Drawing.Point(523, 42)
        Me.TXT_In_UpScale.MaxLength = 7
        Me.TXT_In_UpScale.Name = "TXT_In_UpScale"
        Me.TXT_In_UpScale.Size = New System.Drawing.Size(60, 20)
        Me.TXT_In_UpScale.TabIndex = 152
        Me.TXT_In_UpScale.Text = "500000"
        Me.TXT_In_UpScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Output1_Low
        '
        Me.lbl_Output1_Low.Location = New System.Drawing.Point(301, 16)
        Me.lbl_Output1_Low.Name = "lbl_Output1_Low"
        Me.lbl_Output1_Low.Size = New System.Drawing.Size(132, 20)
        Me.lbl_Output1_Low.TabIndex = 148
        Me.lbl_Output1_Low.Text = "Downscale : OUT (Div)"
        Me.lbl_Output1_Low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(301, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 20)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Over Range (Div)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Out_UpScale
        '
        Me.TXT_Out_UpScale.BackColor = System.Drawing.Color.Silver
        Me.TXT_Out_UpScale.Location = New System.Drawing.Point(442, 43)
        Me.TXT_Out_UpScale.Name = "TXT_Out_UpScale"
        Me.TXT_Out_UpScale.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Out_UpScale.TabIndex = 143
        Me.TXT_Out_UpScale.Text = "150000"
        Me.TXT_Out_UpScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(301, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 20)
        Me.Label3.TabIndex = 149
        Me.Label3.Text = "Under Range (Div)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Output1_High
        '
        Me.lbl_Output1_High.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_Output1_High.Location = New System.Drawing.Point(301, 41)
        Me.lbl_Output1_High.Name = "lbl_Output1_High"
        Me.lbl_Output1_High.Size = New System.Drawing.Size(132, 20)
        Me.lbl_Output1_High.TabIndex = 147
        Me.lbl_Output1_High.Text = "Upscale      : OUT (Div)"
        Me.lbl_Output1_High.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Out_UnderRange
        '
        Me.TXT_Out_UnderRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_Out_UnderRange.Location = New System.Drawing.Point(442, 69)
        Me.TXT_Out_UnderRange.Name = "TXT_Out_UnderRange"
        Me.TXT_Out_UnderRange.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Out_UnderRange.TabIndex = 144
        Me.TXT_Out_UnderRange.Text = "-500000"
        Me.TXT_Out_UnderRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_Out_OverRange
        '
        Me.TXT_Out_OverRange.BackColor = System.Drawing.Color.Silver
        Me.TXT_Out_OverRange.Location = New System.Drawing.Point(442, 95)
        Me.TXT_Out_OverRange.Name = "TXT_Out_OverRange"
        Me.TXT_Out_OverRange.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Out_OverRange.TabIndex = 145
        Me.TXT_Out_OverRange.Text = "500000"
        Me.TXT_Out_OverRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_Switches
        '
        Me.GB_Switches.Controls.Add(Me.CBox_Alr_contact)
        Me.GB_Switches.Controls.Add(Me.CBox_Flt_on_bus)
        Me.GB_Switches.Controls.Add(Me.CBox_Red_Led)
        Me.GB_Switches.Controls.Add(Me.CBox_Green_Led)
        Me.GB_Switches.Controls.Add(Me.CBox_main_Switch)
        Me.GB_Switches.Location = New System.Drawing.Point(14, 278)
        Me.GB_Switches.Name = "GB_Switches"
        Me.GB_Switches.Size = New System.Drawing.Size(484, 62)
        Me.GB_Switches.TabIndex = 13
        Me.GB_Switches.TabStop = False
        Me.GB_Switches.Text = "Switch"
        '
        'CBox_Alr_contact
        '
        Me.CBox_Alr_contact.AutoSize = True
        Me.CBox_Alr_contact.Enabled = False
        Me.CBox_Alr_contact.Location = New System.Drawing.Point(327, 25)
        Me.CBox_Alr_contact.Name = "CBox_Alr_contact"
        Me.CBox_Alr_contact.Size = New System.Drawing.Size(91, 17)
        Me.CBox_Alr_contact.TabIndex = 11
        Me.CBox_Alr_contact.Text = "Alarm contact"
        Me.CBox_Alr_contact.UseVisualStyleBackColor = True
        '
        'CBox_Flt_on_bus
        '
        Me.CBox_Flt_on_bus.AutoSize = True
        Me.CBox_Flt_on_bus.Enabled = False
        Me.CBox_Flt_on_bus.Location = New System.Drawing.Point(237, 25)
        Me.CBox_Flt_on_bus.Name = "CBox_Flt_on_bus"
        Me.CBox_Flt_on_bus.Size = New System.Drawing.Size(84, 17)
        Me.CBox_Flt_on_bus.TabIndex = 10
        Me.CBox_Flt_on_bus.Text = "Fault on bus"
        Me.CBox_Flt_on_bus.UseVisualStyleBackColor = True
        '
        'CBox_Red_Led
        '
        Me.CBox_Red_Led.AutoSize = True
        Me.CBox_Red_Led.Enabled = False
        Me.CBox_Red_Led.Location = New System.Drawing.Point(168, 26)
        Me.CBox_Red_Led.Name = "CBox_Red_Led"
        Me.CBox_Red_Led.Size = New System.Drawing.Size(63, 17)
        Me.CBox_Red_Led.TabIndex = 9
        Me.CBox_Red_Led.Text = "Red led"
        Me.CBox_Red_Led.UseVisualStyleBackColor = True
        '
        'CBox_Green_Led
        '
        Me.CBox_Green_Led.AutoSize = True
        Me.CBox_Green_Led.Enabled = False
        Me.CBox_Green_Led.Location = New System.Drawing.Point(90, 26)
        Me.CBox_Green_Led.Name = "CBox_Green_Led"
        Me.CBox_Green_Led.Size = New System.Drawing.Size(72, 17)
        Me.CBox_Green_Led.TabIndex = 8
        Me.CBox_Green_Led.Text = "Green led"
        Me.CBox_Green_Led.UseVisualStyleBackColor = True
        '
        'CBox_main_Switch
        '
        Me.CBox_main_Switch.AutoSize = True
        Me.CBox_main_Switch.Location = New System.Drawing.Point(17, 26)
        Me.CBox_main_Switch.Name = "CBox_main_Switch"
        Me.CBox_main_Switch.Size = New System.Drawing.Size(67, 17)
        Me.CBox_main_Switch.TabIndex = 7
        Me.CBox_main_Switch.Text = "ON/OFF"
        Me.CBox_main_Switch.UseVisualStyleBackColor = True
        '
        'GB_Input_Debug
        '
        Me.GB_Input_Debug.Controls.Add(Me.GroupBox2)
        Me.GB_Input_Debug.Controls.Add(Me.GroupBox4)
        Me.GB_Input_Debug.Location = New System.Drawing.Point(14, 131)
        Me.GB_Input_Debug.Name = "GB_Input_Debug"
        Me.GB_Input_Debug.Size = New System.Drawing.Size(746, 146)
        Me.GB_Input_Debug.TabIndex = 8
        Me.GB_Input_Debug.TabStop = False
        Me.GB_Input_Debug.Text = "Input debug"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_Input_Calibration)
        Me.GroupBox2.Controls.Add(Me.TXT_In_second_Meas)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.TXT_In_second_Expected)
        Me.GroupBox2.Controls.Add(Me.TXT_In_first_Meas)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.TXT_In_first_Expected)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(356, 121)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Calibration"
        '
        'Btn_Input_Calibration
        '
        Me.Btn_Input_Calibration.Location = New System.Drawing.Point(17, 87)
        Me.Btn_Input_Calibration.Name = "Btn_Input_Calibration"
        Me.Btn_Input_Calibration.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Input_Calibration.TabIndex = 8
        Me.Btn_Input_Calibration.Text = "Calibrate"
        Me.Btn_Input_Calibration.UseVisualStyleBackColor = True
        '
        'TXT_In_second_Meas
        '
        Me.TXT_In_second_Meas.Location = New System.Drawing.Point(297, 41)
        Me.TXT_In_second_Meas.Name = "TXT_In_second_Meas"
        Me.TXT_In_second_Meas.Size = New System.Drawing.Size(45, 20)
        Me.TXT_In_second_Meas.TabIndex = 10
        Me.TXT_In_second_Meas.Text = "524287"
        Me.TXT_In_second_Meas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Expected value [Div]"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(186, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Measured value [Div]"
        '
        'TXT_In_second_Expected
        '
        Me.TXT_In_second_Expected.Location = New System.Drawing.Point(124, 44)
        Me.TXT_In_second_Expected.Name = "TXT_In_second_Expected"
        Me.TXT_In_second_Expected.Size = New System.Drawing.Size(45, 20)
        Me.TXT_In_second_Expected.TabIndex = 11
        Me.TXT_In_second_Expected.Text = "524287"
        Me.TXT_In_second_Expected.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_In_first_Meas
        '
        Me.TXT_In_first_Meas.Location = New System.Drawing.Point(297, 19)
        Me.TXT_In_first_Meas.Name = "TXT_In_first_Meas"
        Me.TXT_In_first_Meas.Size = New System.Drawing.Size(45, 20)
        Me.TXT_In_first_Meas.TabIndex = 6
        Me.TXT_In_first_Meas.Text = "0"
        Me.TXT_In_first_Meas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Expected value [Div]"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(186, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Measured value [Div]"
        '
        'TXT_In_first_Expected
        '
        Me.TXT_In_first_Expected.Location = New System.Drawing.Point(124, 19)
        Me.TXT_In_first_Expected.Name = "TXT_In_first_Expected"
        Me.TXT_In_first_Expected.Size = New System.Drawing.Size(45, 20)
        Me.TXT_In_first_Expected.TabIndex = 7
        Me.TXT_In_first_Expected.Text = "0"
        Me.TXT_In_first_Expected.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.IN_AVG)
        Me.GroupBox4.Controls.Add(Me.TXT_In_value_full_div_scale)
        Me.GroupBox4.Controls.Add(Me.CBox_Input_Switch)
        Me.GroupBox4.Controls.Add(Me.TXT_Input_forced_value)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.TXT_Input_Virtual_Value)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Location = New System.Drawing.Point(381, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(356, 123)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Debug"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(201, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Avg [Div]"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(205, 70)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(142, 13)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Input value full division scale"
        '
        'IN_AVG
        '
        Me.IN_AVG.Location = New System.Drawing.Point(99, 90)
        Me.IN_AVG.Name = "IN_AVG"
        Me.IN_AVG.Size = New System.Drawing.Size(100, 20)
        Me.IN_AVG.TabIndex = 8
        Me.IN_AVG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT_In_value_full_div_scale
        '
        Me.TXT_In_value_full_div_scale.Location = New System.Drawing.Point(99, 67)
        Me.TXT_In_value_full_div_scale.Name = "TXT_In_value_full_div_scale"
        Me.TXT_In_value_full_div_scale.Size = New System.Drawing.Size(100, 20)
        Me.TXT_In_value_full_div_scale.TabIndex = 6
        Me.TXT_In_value_full_div_scale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBox_Input_Switch
        '
        Me.CBox_Input_Switch.AutoSize = True
        Me.CBox_Input_Switch.Location = New System.Drawing.Point(6, 33)
        Me.CBox_Input_Switch.Name = "CBox_Input_Switch"
        Me.CBox_Input_Switch.Size = New System.Drawing.Size(83, 17)
        Me.CBox_Input_Switch.TabIndex = 5
        Me.CBox_Input_Switch.Text = "Input switch"
        Me.CBox_Input_Switch.UseVisualStyleBackColor = True
        '
        'TXT_Input_forced_value
        '
        Me.TXT_Input_forced_value.Location = New System.Drawing.Point(99, 14)
        Me.TXT_Input_forced_value.Name = "TXT_Input_forced_value"
        Me.TXT_Input_forced_value.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Input_forced_value.TabIndex = 0
        Me.TXT_Input_forced_value.Text = "0"
        Me.TXT_Input_forced_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(205, 44)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(109, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Virtual value [Full Div]"
        '
        'TXT_Input_Virtual_Value
        '
        Me.TXT_Input_Virtual_Value.Location = New System.Drawing.Point(99, 41)
        Me.TXT_Input_Virtual_Value.Name = "TXT_Input_Virtual_Value"
        Me.TXT_Input_Virtual_Value.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Input_Virtual_Value.TabIndex = 1
        Me.TXT_Input_Virtual_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(205, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Forced value [Full Div]"
        '
        'GB_ModBus
        '
        Me.GB_ModBus.Controls.Add(Me.Label18)
        Me.GB_ModBus.Controls.Add(Me.Txt_Modbus_error_counter)
        Me.GB_ModBus.Location = New System.Drawing.Point(506, 279)
        Me.GB_ModBus.Name = "GB_ModBus"
        Me.GB_ModBus.Size = New System.Drawing.Size(217, 62)
        Me.GB_ModBus.TabIndex = 1
        Me.GB_ModBus.TabStop = False
        Me.GB_ModBus.Text = "Modbus"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(24, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Error counter"
        '
        'Txt_Modbus_error_counter
        '
        Me.Txt_Modbus_error_counter.Location = New System.Drawing.Point(133, 26)
        Me.Txt_Modbus_error_counter.Name = "Txt_Modbus_error_counter"
        Me.Txt_Modbus_error_counter.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Modbus_error_counter.TabIndex = 10
        Me.Txt_Modbus_error_counter.Text = "- - -"
        Me.Txt_Modbus_error_counter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GB_Output_Debug
        '
        Me.GB_Output_Debug.Controls.Add(Me.GB_Output_Calibration)
        Me.GB_Output_Debug.Controls.Add(Me.GB_OutputDebug)
        Me.GB_Output_Debug.Location = New System.Drawing.Point(16, 11)
        Me.GB_Output_Debug.Name = "GB_Output_Debug"
        Me.GB_Output_Debug.Size = New System.Drawing.Size(746, 118)
        Me.GB_Output_Debug.TabIndex = 0
        Me.GB_Output_Debug.TabStop = False
        Me.GB_Output_Debug.Text = "Output debug"
        '
        'GB_Output_Calibration
        '
        Me.GB_Output_Calibration.Controls.Add(Me.Btn_Output_Calibration)
        Me.GB_Output_Calibration.Controls.Add(Me.TXT_Out_second_Meas)
        Me.GB_Output_Calibration.Controls.Add(Me.Label8)
        Me.GB_Output_Calibration.Controls.Add(Me.Label9)
        Me.GB_Output_Calibration.Controls.Add(Me.TXT_Out_second_Expected)
        Me.GB_Output_Calibration.Controls.Add(Me.TXT_Out_first_Meas)
        Me.GB_Output_Calibration.Controls.Add(Me.Label1)
        Me.GB_Output_Calibration.Controls.Add(Me.Label2)
        Me.GB_Output_Calibration.Controls.Add(Me.TXT_Out_first_Expected)
        Me.GB_Output_Calibration.Location = New System.Drawing.Point(9, 15)
        Me.GB_Output_Calibration.Name = "GB_Output_Calibration"
        Me.GB_Output_Calibration.Size = New System.Drawing.Size(356, 95)
        Me.GB_Output_Calibration.TabIndex = 7
        Me.GB_Output_Calibration.TabStop = False
        Me.GB_Output_Calibration.Text = "Calibration"
        '
        'Btn_Output_Calibration
        '
        Me.Btn_Output_Calibration.Location = New System.Drawing.Point(18, 65)
        Me.Btn_Output_Calibration.Name = "Btn_Output_Calibration"
        Me.Btn_Output_Calibration.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Output_Calibration.TabIndex = 9
        Me.Btn_Output_Calibration.Text = "Calibrate"
        Me.Btn_Output_Calibration.UseVisualStyleBackColor = True
        '
        'TXT_Out_second_Meas
        '
        Me.TXT_Out_second_Meas.Location = New System.Drawing.Point(297, 42)
        Me.TXT_Out_second_Meas.Name = "TXT_Out_second_Meas"
        Me.TXT_Out_second_Meas.Size = New System.Drawing.Size(45, 20)
        Me.TXT_Out_second_Meas.TabIndex = 10
        Me.TXT_Out_second_Meas.Text = "250000"
        Me.TXT_Out_second_Meas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Expected value [Div]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(186, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Measured value [Div]"
        '
        'TXT_Out_second_Expected
        '
        Me.TXT_Out_second_Expected.Location = New System.Drawing.Point(124, 42)
        Me.TXT_Out_second_Expected.Name = "TXT_Out_second_Expected"
        Me.TXT_Out_second_Expected.Size = New System.Drawing.Size(45, 20)
        Me.TXT_Out_second_Expected.TabIndex = 11
        Me.TXT_Out_second_Expected.Text = "250000"
        Me.TXT_Out_second_Expected.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_Out_first_Meas
        '
        Me.TXT_Out_first_Meas.Location = New System.Drawing.Point(297, 19)
        Me.TXT_Out_first_Meas.Name = "TXT_Out_first_Meas"
        Me.TXT_Out_first_Meas.Size = New System.Drawing.Size(45, 20)
        Me.TXT_Out_first_Meas.TabIndex = 6
        Me.TXT_Out_first_Meas.Text = "0"
        Me.TXT_Out_first_Meas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Expected value [Div]"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(186, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Measured value [Div]"
        '
        'TXT_Out_first_Expected
        '
        Me.TXT_Out_first_Expected.Location = New System.Drawing.Point(124, 19)
        Me.TXT_Out_first_Expected.Name = "TXT_Out_first_Expected"
        Me.TXT_Out_first_Expected.Size = New System.Drawing.Size(45, 20)
        Me.TXT_Out_first_Expected.TabIndex = 7
        Me.TXT_Out_first_Expected.Text = "0"
        Me.TXT_Out_first_Expected.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GB_OutputDebug
        '
        Me.GB_OutputDebug.Controls.Add(Me.Label5)
        Me.GB_OutputDebug.Controls.Add(Me.OUT_AVG)
        Me.GB_OutputDebug.Controls.Add(Me.CBox_Output_Switch)
        Me.GB_OutputDebug.Controls.Add(Me.TXT_Output_forced_value)
        Me.GB_OutputDebug.Controls.Add(Me.LBL_VirutalValue)
        Me.GB_OutputDebug.Controls.Add(Me.TXT_Output_Virtual_Value)
        Me.GB_OutputDebug.Controls.Add(Me.Lbl_ForcedValue)
        Me.GB_OutputDebug.Location = New System.Drawing.Point(381, 14)
        Me.GB_OutputDebug.Name = "GB_OutputDebug"
        Me.GB_OutputDebug.Size = New System.Drawing.Size(356, 98)
        Me.GB_OutputDebug.TabIndex = 6
        Me.GB_OutputDebug.TabStop = False
        Me.GB_OutputDebug.Text = "Debug"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(204, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Avg [Div]"
        '
        'OUT_AVG
        '
        Me.OUT_AVG.Location = New System.Drawing.Point(102, 66)
        Me.OUT_AVG.Name = "OUT_AVG"
        Me.OUT_AVG.Size = New System.Drawing.Size(100, 20)
        Me.OUT_AVG.TabIndex = 6
        Me.OUT_AVG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBox_Output_Switch
        '
        Me.CBox_Output_Switch.AutoSize = True
        Me.CBox_Output_Switch.Location = New System.Drawing.Point(6, 20)
        Me.CBox_Output_Switch.Name = "CBox_Output_Switch"
        Me.CBox_Output_Switch.Size = New System.Drawing.Size(91, 17)
        Me.CBox_Output_Switch.TabIndex = 5
        Me.CBox_Output_Switch.Text = "Output switch"
        Me.CBox_Output_Switch.UseVisualStyleBackColor = True
        '
        'TXT_Output_forced_value
        '
        Me.TXT_Output_forced_value.Location = New System.Drawing.Point(99, 17)
        Me.TXT_Output_forced_value.Name = "TXT_Output_forced_value"
        Me.TXT_Output_forced_value.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Output_forced_value.TabIndex = 0
        Me.TXT_Output_forced_value.Text = "0"
        Me.TXT_Output_forced_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_VirutalValue
        '
        Me.LBL_VirutalValue.AutoSize = True
        Me.LBL_VirutalValue.Location = New System.Drawing.Point(201, 44)
        Me.LBL_VirutalValue.Name = "LBL_VirutalValue"
        Me.LBL_VirutalValue.Size = New System.Drawing.Size(90, 13)
        Me.LBL_VirutalValue.TabIndex = 4
        Me.LBL_VirutalValue.Text = "Virtual value [Div]"
        '
        'TXT_Output_Virtual_Value
        '
        Me.TXT_Output_Virtual_Value.Location = New System.Drawing.Point(99, 40)
        Me.TXT_Output_Virtual_Value.Name = "TXT_Output_Virtual_Value"
        Me.TXT_Output_Virtual_Value.Size = New System.Drawing.Size(100, 20)
        Me.TXT_Output_Virtual_Value.TabIndex = 1
        Me.TXT_Output_Virtual_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_ForcedValue
        '
        Me.Lbl_ForcedValue.AutoSize = True
        Me.Lbl_ForcedValue.Location = New System.Drawing.Point(201, 20)
        Me.Lbl_ForcedValue.Name = "Lbl_ForcedValue"
        Me.Lbl_ForcedValue.Size = New System.Drawing.Size(94, 13)
        Me.Lbl_ForcedValue.TabIndex = 3
        Me.Lbl_ForcedValue.Text = "Forced value [Div]"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Debug)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.MaximumSize = New System.Drawing.Size(785, 510)
        Me.TabControl1.MinimumSize = New System.Drawing.Size(785, 510)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.TabIndex = 37
        '
        'D5263S_Timer
        '
        Me.D5263S_Timer.Interval = 200
        '
        'D5263S_toolTip
        '
        Me.D5263S_toolTip.AutoPopDelay = 5000
        Me.D5263S_toolTip.InitialDelay = 500
        Me.D5263S_toolTip.IsBalloon = True
        Me.D5263S_toolTip.ReshowDelay = 50
        Me.D5263S_toolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.D5263S_toolTip.ToolTipTitle = "Allowed Values"
        '
        'BackgroundWorker_Calibration
        '
        Me.BackgroundWorker_Calibration.WorkerSupportsCancellation = True
        '
        'BackgroundWorker_Linearity
        '
        Me.BackgroundWorker_Linearity.WorkerSupportsCancellation = True
        '
        'TestBench
        '
        Me.TestBench.BackgroundImage = CType(resources.GetObject("TestBench.BackgroundImage"), System.Drawing.Image)
        Me.TestBench.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TestBench.Location = New System.Drawing.Point(9, 2)
        Me.TestBench.Name = "TestBench"
        Me.TestBench.Size = New System.Drawing.Size(762, 533)
        Me.TestBench.TabIndex = 38
        '
        'Pnl_5263_Rev0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TestBench)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_5263_Rev0"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.Tab_Debug.ResumeLayout(False)
        Me.GB_Settings.ResumeLayout(False)
        Me.GB_Settings.PerformLayout()
        Me.GB_Switches.ResumeLayout(False)
        Me.GB_Switches.PerformLayout()
        Me.GB_Input_Debug.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GB_ModBus.ResumeLayout(False)
        Me.GB_ModBus.PerformLayout()
        Me.GB_Output_Debug.ResumeLayout(False)
        Me.GB_Output_Calibration.ResumeLayout(False)
        Me.GB_Output_Calibration.PerformLayout()
        Me.GB_OutputDebug.ResumeLayout(False)
        Me.GB_OutputDebug.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Tab_Debug As System.Windows.Forms.TabPage
    Friend WithEvents GB_ModBus As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Output_Debug As System.Windows.Forms.GroupBox
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GB_OutputDebug As System.Windows.Forms.GroupBox
    Friend WithEvents CBox_Output_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents LBL_VirutalValue As System.Windows.Forms.Label
    Friend WithEvents Lbl_ForcedValue As System.Windows.Forms.Label
    Friend WithEvents TXT_Output_Virtual_Value As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Output_forced_value As System.Windows.Forms.TextBox
    Friend WithEvents GB_Output_Calibration As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_Out_second_Meas As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TXT_Out_second_Expected As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Out_first_Meas As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXT_Out_first_Expected As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Txt_Modbus_error_counter As System.Windows.Forms.TextBox
    Friend WithEvents D5263S_Timer As System.Windows.Forms.Timer
    Friend WithEvents GB_Input_Debug As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_In_second_Meas As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TXT_In_second_Expected As System.Windows.Forms.TextBox
    Friend WithEvents TXT_In_first_Meas As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TXT_In_first_Expected As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_Input_forced_value As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TXT_Input_Virtual_Value As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GB_Switches As System.Windows.Forms.GroupBox
    Friend WithEvents CBox_Alr_contact As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_Flt_on_bus As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_Red_Led As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_Green_Led As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_main_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TXT_In_value_full_div_scale As System.Windows.Forms.TextBox
    Friend WithEvents CBox_Input_Switch As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Input_Calibration As System.Windows.Forms.Button
    Friend WithEvents Btn_Output_Calibration As System.Windows.Forms.Button
    Friend WithEvents D5263S_toolTip As ToolTip
    Friend WithEvents Lbl_Tag As Label
    Friend WithEvents CB_In_conversion_speed As ComboBox
    Friend WithEvents TXT_Module_tag As TextBox
    Friend WithEvents Lbl_In_speed_conversion As Label
    Friend WithEvents Lbl_Max_user_range As Label
    Friend WithEvents TXT_In_Max_user_range As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents lbl_Input_High_Out1 As Label
    Friend WithEvents lbl_Input_Low_Out1 As Label
    Friend WithEvents TXT_In_DownScale As TextBox
    Friend WithEvents TXT_In_UpScale As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TXT_Out_UnderRange As TextBox
    Friend WithEvents TXT_Out_OverRange As TextBox
    Friend WithEvents lbl_Output1_High As Label
    Friend WithEvents TXT_Out_UpScale As TextBox
    Friend WithEvents lbl_Output1_Low As Label
    Friend WithEvents TXT_Out_DownScale As TextBox
    Friend WithEvents BT_Start As Button
    Public WithEvents BackgroundWorker_Calibration As System.ComponentModel.BackgroundWorker
    Public WithEvents BackgroundWorker_Linearity As System.ComponentModel.BackgroundWorker
    Friend WithEvents GB_Settings As GroupBox
    Public WithEvents TestBench As TestBench
    Friend WithEvents Label6 As Label
    Friend WithEvents IN_AVG As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents OUT_AVG As TextBox
End Class
