<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Monitor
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
        Me.TXT__VIRTUAL_OUT1 = New System.Windows.Forms.TextBox()
        Me.LBL_Head1_MeasValue = New System.Windows.Forms.Label()
        Me.TXT_IN1_MEAS_VALUE = New System.Windows.Forms.TextBox()
        Me.LBL_Head1_Temperature = New System.Windows.Forms.Label()
        Me.TXT_IN1_SENSTEMP_VALUE = New System.Windows.Forms.TextBox()
        Me.LBL_CH1_CJ_Temp = New System.Windows.Forms.Label()
        Me.TXT_IN1_CJUNCTION_TEMP = New System.Windows.Forms.TextBox()
        Me.LBL_Head1_TMax = New System.Windows.Forms.Label()
        Me.TXT_IN1_SENS_MAX_TEMP = New System.Windows.Forms.TextBox()
        Me.LBL_Head1_TMin = New System.Windows.Forms.Label()
        Me.TXT_IN1_SENS_MIN_TEMP = New System.Windows.Forms.TextBox()
        Me.LBL_CH2_CJ_Temp = New System.Windows.Forms.Label()
        Me.TXT_IN2_CJUNCTION_TEMP = New System.Windows.Forms.TextBox()
        Me.LBL_Head2_Temperature = New System.Windows.Forms.Label()
        Me.TXT_IN2_SENSTEMP_VALUE = New System.Windows.Forms.TextBox()
        Me.LBL_Head2_MeasValue = New System.Windows.Forms.Label()
        Me.TXT_IN2_MEAS_VALUE = New System.Windows.Forms.TextBox()
        Me.TXT__VIRTUAL_OUT2 = New System.Windows.Forms.TextBox()
        Me.LBL_Head2_TMax = New System.Windows.Forms.Label()
        Me.TXT_IN2_SENS_MAX_TEMP = New System.Windows.Forms.TextBox()
        Me.LBL_Head2_TMin = New System.Windows.Forms.Label()
        Me.TXT_IN2_SENS_MIN_TEMP = New System.Windows.Forms.TextBox()
        Me.GB_CUMULATIVE_FAULTS = New System.Windows.Forms.GroupBox()
        Me.CUM_FLT_CFG = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_INT = New D5072_73_Rev3.CustomCBox()
        Me.GB_CH1_MONITOR = New System.Windows.Forms.GroupBox()
        Me.GB_CH1_VALUES = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LB_Ch1_Temp = New System.Windows.Forms.Label()
        Me.LBL_Head1_Value = New System.Windows.Forms.Label()
        Me.GB_Head1_Min_Max = New System.Windows.Forms.GroupBox()
        Me.BT_RESET_HEAD1 = New System.Windows.Forms.Button()
        Me.LBL_Head1_TMinUnit = New System.Windows.Forms.Label()
        Me.LBL_Head1_TMaxUnit = New System.Windows.Forms.Label()
        Me.LBL_CH1_Faults = New System.Windows.Forms.Label()
        Me.CUM_AO_SAT_1 = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_IN_SPEC_1 = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_IN_CAB_1 = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_IN_CJN_1 = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_IN_OPN_1 = New D5072_73_Rev3.CustomCBox()
        Me.GB_CH2_MONITOR = New System.Windows.Forms.GroupBox()
        Me.GB_CH2_VALUES = New System.Windows.Forms.GroupBox()
        Me.LB_Ch2_Temp = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_Head2_Value = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GB_Head2_Min_Max = New System.Windows.Forms.GroupBox()
        Me.BT_RESET_HEAD2 = New System.Windows.Forms.Button()
        Me.LBL_Head2_TMinUnit = New System.Windows.Forms.Label()
        Me.LBL_Head2_TMaxUnit = New System.Windows.Forms.Label()
        Me.CUM_AO_SAT_2 = New D5072_73_Rev3.CustomCBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CUM_FLT_IN_SPEC_2 = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_IN_CAB_2 = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_IN_CJN_2 = New D5072_73_Rev3.CustomCBox()
        Me.CUM_FLT_IN_OPN_2 = New D5072_73_Rev3.CustomCBox()
        Me.GB_ALARM_STATUS = New System.Windows.Forms.GroupBox()
        Me.ARLM_2 = New D5072_73_Rev3.CustomCBox()
        Me.GB_CUMULATIVE_FAULTS.SuspendLayout()
        Me.GB_CH1_MONITOR.SuspendLayout()
        Me.GB_CH1_VALUES.SuspendLayout()
        Me.GB_Head1_Min_Max.SuspendLayout()
        Me.GB_CH2_MONITOR.SuspendLayout()
        Me.GB_CH2_VALUES.SuspendLayout()
        Me.GB_Head2_Min_Max.SuspendLayout()
        Me.GB_ALARM_STATUS.SuspendLayout()
        Me.SuspendLayout()
        '
        'TXT__VIRTUAL_OUT1
        '
        Me.TXT__VIRTUAL_OUT1.BackColor = System.Drawing.SystemColors.Control
        Me.TXT__VIRTUAL_OUT1.Enabled = False
        Me.TXT__VIRTUAL_OUT1.Location = New System.Drawing.Point(6, 57)
        Me.TXT__VIRTUAL_OUT1.Name = "TXT__VIRTUAL_OUT1"
        Me.TXT__VIRTUAL_OUT1.ReadOnly = True
        Me.TXT__VIRTUAL_OUT1.Size = New System.Drawing.Size(85, 20)
        Me.TXT__VIRTUAL_OUT1.TabIndex = 52
        Me.TXT__VIRTUAL_OUT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head1_MeasValue
        '
        Me.LBL_Head1_MeasValue.Location = New System.Drawing.Point(97, 14)
        Me.LBL_Head1_MeasValue.Name = "LBL_Head1_MeasValue"
        Me.LBL_Head1_MeasValue.Size = New System.Drawing.Size(136, 20)
        Me.LBL_Head1_MeasValue.TabIndex = 53
        Me.LBL_Head1_MeasValue.Text = "Head 1 measured value"
        Me.LBL_Head1_MeasValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_MEAS_VALUE
        '
        Me.TXT_IN1_MEAS_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_MEAS_VALUE.Enabled = False
        Me.TXT_IN1_MEAS_VALUE.Location = New System.Drawing.Point(6, 13)
        Me.TXT_IN1_MEAS_VALUE.Name = "TXT_IN1_MEAS_VALUE"
        Me.TXT_IN1_MEAS_VALUE.ReadOnly = True
        Me.TXT_IN1_MEAS_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN1_MEAS_VALUE.TabIndex = 54
        Me.TXT_IN1_MEAS_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head1_Temperature
        '
        Me.LBL_Head1_Temperature.Location = New System.Drawing.Point(97, 13)
        Me.LBL_Head1_Temperature.Name = "LBL_Head1_Temperature"
        Me.LBL_Head1_Temperature.Size = New System.Drawing.Size(136, 20)
        Me.LBL_Head1_Temperature.TabIndex = 57
        Me.LBL_Head1_Temperature.Text = "Head 1 sensor temperature"
        Me.LBL_Head1_Temperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_SENSTEMP_VALUE
        '
        Me.TXT_IN1_SENSTEMP_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_SENSTEMP_VALUE.Enabled = False
        Me.TXT_IN1_SENSTEMP_VALUE.Location = New System.Drawing.Point(6, 13)
        Me.TXT_IN1_SENSTEMP_VALUE.Name = "TXT_IN1_SENSTEMP_VALUE"
        Me.TXT_IN1_SENSTEMP_VALUE.ReadOnly = True
        Me.TXT_IN1_SENSTEMP_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN1_SENSTEMP_VALUE.TabIndex = 58
        Me.TXT_IN1_SENSTEMP_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_CH1_CJ_Temp
        '
        Me.LBL_CH1_CJ_Temp.Location = New System.Drawing.Point(97, 35)
        Me.LBL_CH1_CJ_Temp.Name = "LBL_CH1_CJ_Temp"
        Me.LBL_CH1_CJ_Temp.Size = New System.Drawing.Size(167, 20)
        Me.LBL_CH1_CJ_Temp.TabIndex = 59
        Me.LBL_CH1_CJ_Temp.Text = "Head 1 cold junction temperature"
        Me.LBL_CH1_CJ_Temp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_CJUNCTION_TEMP
        '
        Me.TXT_IN1_CJUNCTION_TEMP.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_CJUNCTION_TEMP.Enabled = False
        Me.TXT_IN1_CJUNCTION_TEMP.Location = New System.Drawing.Point(6, 35)
        Me.TXT_IN1_CJUNCTION_TEMP.Name = "TXT_IN1_CJUNCTION_TEMP"
        Me.TXT_IN1_CJUNCTION_TEMP.ReadOnly = True
        Me.TXT_IN1_CJUNCTION_TEMP.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN1_CJUNCTION_TEMP.TabIndex = 60
        Me.TXT_IN1_CJUNCTION_TEMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head1_TMax
        '
        Me.LBL_Head1_TMax.Location = New System.Drawing.Point(97, 41)
        Me.LBL_Head1_TMax.Name = "LBL_Head1_TMax"
        Me.LBL_Head1_TMax.Size = New System.Drawing.Size(126, 20)
        Me.LBL_Head1_TMax.TabIndex = 63
        Me.LBL_Head1_TMax.Text = "Maximum temperature"
        Me.LBL_Head1_TMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_SENS_MAX_TEMP
        '
        Me.TXT_IN1_SENS_MAX_TEMP.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_SENS_MAX_TEMP.Enabled = False
        Me.TXT_IN1_SENS_MAX_TEMP.Location = New System.Drawing.Point(6, 41)
        Me.TXT_IN1_SENS_MAX_TEMP.Name = "TXT_IN1_SENS_MAX_TEMP"
        Me.TXT_IN1_SENS_MAX_TEMP.ReadOnly = True
        Me.TXT_IN1_SENS_MAX_TEMP.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN1_SENS_MAX_TEMP.TabIndex = 64
        Me.TXT_IN1_SENS_MAX_TEMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head1_TMin
        '
        Me.LBL_Head1_TMin.Location = New System.Drawing.Point(97, 16)
        Me.LBL_Head1_TMin.Name = "LBL_Head1_TMin"
        Me.LBL_Head1_TMin.Size = New System.Drawing.Size(126, 20)
        Me.LBL_Head1_TMin.TabIndex = 61
        Me.LBL_Head1_TMin.Text = "Minimum temperature"
        Me.LBL_Head1_TMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN1_SENS_MIN_TEMP
        '
        Me.TXT_IN1_SENS_MIN_TEMP.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN1_SENS_MIN_TEMP.Enabled = False
        Me.TXT_IN1_SENS_MIN_TEMP.Location = New System.Drawing.Point(6, 16)
        Me.TXT_IN1_SENS_MIN_TEMP.Name = "TXT_IN1_SENS_MIN_TEMP"
        Me.TXT_IN1_SENS_MIN_TEMP.ReadOnly = True
        Me.TXT_IN1_SENS_MIN_TEMP.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN1_SENS_MIN_TEMP.TabIndex = 62
        Me.TXT_IN1_SENS_MIN_TEMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_CH2_CJ_Temp
        '
        Me.LBL_CH2_CJ_Temp.Location = New System.Drawing.Point(97, 35)
        Me.LBL_CH2_CJ_Temp.Name = "LBL_CH2_CJ_Temp"
        Me.LBL_CH2_CJ_Temp.Size = New System.Drawing.Size(167, 20)
        Me.LBL_CH2_CJ_Temp.TabIndex = 73
        Me.LBL_CH2_CJ_Temp.Text = "Head 2 cold junction temperature"
        Me.LBL_CH2_CJ_Temp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_CJUNCTION_TEMP
        '
        Me.TXT_IN2_CJUNCTION_TEMP.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_CJUNCTION_TEMP.Enabled = False
        Me.TXT_IN2_CJUNCTION_TEMP.Location = New System.Drawing.Point(6, 35)
        Me.TXT_IN2_CJUNCTION_TEMP.Name = "TXT_IN2_CJUNCTION_TEMP"
        Me.TXT_IN2_CJUNCTION_TEMP.ReadOnly = True
        Me.TXT_IN2_CJUNCTION_TEMP.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN2_CJUNCTION_TEMP.TabIndex = 74
        Me.TXT_IN2_CJUNCTION_TEMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head2_Temperature
        '
        Me.LBL_Head2_Temperature.Location = New System.Drawing.Point(97, 14)
        Me.LBL_Head2_Temperature.Name = "LBL_Head2_Temperature"
        Me.LBL_Head2_Temperature.Size = New System.Drawing.Size(136, 20)
        Me.LBL_Head2_Temperature.TabIndex = 71
        Me.LBL_Head2_Temperature.Text = "Head 2 sensor temperature"
        Me.LBL_Head2_Temperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_SENSTEMP_VALUE
        '
        Me.TXT_IN2_SENSTEMP_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_SENSTEMP_VALUE.Enabled = False
        Me.TXT_IN2_SENSTEMP_VALUE.Location = New System.Drawing.Point(6, 13)
        Me.TXT_IN2_SENSTEMP_VALUE.Name = "TXT_IN2_SENSTEMP_VALUE"
        Me.TXT_IN2_SENSTEMP_VALUE.ReadOnly = True
        Me.TXT_IN2_SENSTEMP_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN2_SENSTEMP_VALUE.TabIndex = 72
        Me.TXT_IN2_SENSTEMP_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head2_MeasValue
        '
        Me.LBL_Head2_MeasValue.Location = New System.Drawing.Point(97, 16)
        Me.LBL_Head2_MeasValue.Name = "LBL_Head2_MeasValue"
        Me.LBL_Head2_MeasValue.Size = New System.Drawing.Size(136, 20)
        Me.LBL_Head2_MeasValue.TabIndex = 67
        Me.LBL_Head2_MeasValue.Text = "Head 2 measured value"
        Me.LBL_Head2_MeasValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_MEAS_VALUE
        '
        Me.TXT_IN2_MEAS_VALUE.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_MEAS_VALUE.Enabled = False
        Me.TXT_IN2_MEAS_VALUE.Location = New System.Drawing.Point(6, 13)
        Me.TXT_IN2_MEAS_VALUE.Name = "TXT_IN2_MEAS_VALUE"
        Me.TXT_IN2_MEAS_VALUE.ReadOnly = True
        Me.TXT_IN2_MEAS_VALUE.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN2_MEAS_VALUE.TabIndex = 68
        Me.TXT_IN2_MEAS_VALUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TXT__VIRTUAL_OUT2
        '
        Me.TXT__VIRTUAL_OUT2.BackColor = System.Drawing.SystemColors.Control
        Me.TXT__VIRTUAL_OUT2.Enabled = False
        Me.TXT__VIRTUAL_OUT2.Location = New System.Drawing.Point(6, 57)
        Me.TXT__VIRTUAL_OUT2.Name = "TXT__VIRTUAL_OUT2"
        Me.TXT__VIRTUAL_OUT2.ReadOnly = True
        Me.TXT__VIRTUAL_OUT2.Size = New System.Drawing.Size(85, 20)
        Me.TXT__VIRTUAL_OUT2.TabIndex = 66
        Me.TXT__VIRTUAL_OUT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head2_TMax
        '
        Me.LBL_Head2_TMax.Location = New System.Drawing.Point(97, 44)
        Me.LBL_Head2_TMax.Name = "LBL_Head2_TMax"
        Me.LBL_Head2_TMax.Size = New System.Drawing.Size(138, 20)
        Me.LBL_Head2_TMax.TabIndex = 89
        Me.LBL_Head2_TMax.Text = "Maximum temperature"
        Me.LBL_Head2_TMax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_SENS_MAX_TEMP
        '
        Me.TXT_IN2_SENS_MAX_TEMP.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_SENS_MAX_TEMP.Enabled = False
        Me.TXT_IN2_SENS_MAX_TEMP.Location = New System.Drawing.Point(6, 44)
        Me.TXT_IN2_SENS_MAX_TEMP.Name = "TXT_IN2_SENS_MAX_TEMP"
        Me.TXT_IN2_SENS_MAX_TEMP.ReadOnly = True
        Me.TXT_IN2_SENS_MAX_TEMP.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN2_SENS_MAX_TEMP.TabIndex = 90
        Me.TXT_IN2_SENS_MAX_TEMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBL_Head2_TMin
        '
        Me.LBL_Head2_TMin.Location = New System.Drawing.Point(97, 19)
        Me.LBL_Head2_TMin.Name = "LBL_Head2_TMin"
        Me.LBL_Head2_TMin.Size = New System.Drawing.Size(138, 20)
        Me.LBL_Head2_TMin.TabIndex = 87
        Me.LBL_Head2_TMin.Text = "Minimum temperature"
        Me.LBL_Head2_TMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_IN2_SENS_MIN_TEMP
        '
        Me.TXT_IN2_SENS_MIN_TEMP.BackColor = System.Drawing.SystemColors.Control
        Me.TXT_IN2_SENS_MIN_TEMP.Enabled = False
        Me.TXT_IN2_SENS_MIN_TEMP.Location = New System.Drawing.Point(6, 19)
        Me.TXT_IN2_SENS_MIN_TEMP.Name = "TXT_IN2_SENS_MIN_TEMP"
        Me.TXT_IN2_SENS_MIN_TEMP.ReadOnly = True
        Me.TXT_IN2_SENS_MIN_TEMP.Size = New System.Drawing.Size(85, 20)
        Me.TXT_IN2_SENS_MIN_TEMP.TabIndex = 88
        Me.TXT_IN2_SENS_MIN_TEMP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_CUMULATIVE_FAULTS
        '
        Me.GB_CUMULATIVE_FAULTS.Controls.Add(Me.CUM_FLT_CFG)
        Me.GB_CUMULATIVE_FAULTS.Controls.Add(Me.CUM_FLT_INT)
        Me.GB_CUMULATIVE_FAULTS.Location = New System.Drawing.Point(74, 364)
        Me.GB_CUMULATIVE_FAULTS.Name = "GB_CUMULATIVE_FAULTS"
        Me.GB_CUMULATIVE_FAULTS.Size = New System.Drawing.Size(311, 82)
        Me.GB_CUMULATIVE_FAULTS.TabIndex = 110
        Me.GB_CUMULATIVE_FAULTS.TabStop = False
        Me.GB_CUMULATIVE_FAULTS.Text = "Cumulative faults"
        '
        'CUM_FLT_CFG
        '
        Me.CUM_FLT_CFG._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_CFG._Text = "Configuration fault"
        Me.CUM_FLT_CFG.Location = New System.Drawing.Point(6, 42)
        Me.CUM_FLT_CFG.Name = "CUM_FLT_CFG"
        Me.CUM_FLT_CFG.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_CFG.TabIndex = 102
        '
        'CUM_FLT_INT
        '
        Me.CUM_FLT_INT._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_INT._Text = "Internal / hardware fault"
        Me.CUM_FLT_INT.Location = New System.Drawing.Point(6, 17)
        Me.CUM_FLT_INT.Name = "CUM_FLT_INT"
        Me.CUM_FLT_INT.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_INT.TabIndex = 101
        '
        'GB_CH1_MONITOR
        '
        Me.GB_CH1_MONITOR.Controls.Add(Me.GB_CH1_VALUES)
        Me.GB_CH1_MONITOR.Controls.Add(Me.GB_Head1_Min_Max)
        Me.GB_CH1_MONITOR.Controls.Add(Me.LBL_CH1_Faults)
        Me.GB_CH1_MONITOR.Controls.Add(Me.CUM_AO_SAT_1)
        Me.GB_CH1_MONITOR.Controls.Add(Me.CUM_FLT_IN_SPEC_1)
        Me.GB_CH1_MONITOR.Controls.Add(Me.CUM_FLT_IN_CAB_1)
        Me.GB_CH1_MONITOR.Controls.Add(Me.CUM_FLT_IN_CJN_1)
        Me.GB_CH1_MONITOR.Controls.Add(Me.CUM_FLT_IN_OPN_1)
        Me.GB_CH1_MONITOR.Location = New System.Drawing.Point(74, 3)
        Me.GB_CH1_MONITOR.MaximumSize = New System.Drawing.Size(310, 355)
        Me.GB_CH1_MONITOR.MinimumSize = New System.Drawing.Size(310, 355)
        Me.GB_CH1_MONITOR.Name = "GB_CH1_MONITOR"
        Me.GB_CH1_MONITOR.Size = New System.Drawing.Size(310, 355)
        Me.GB_CH1_MONITOR.TabIndex = 111
        Me.GB_CH1_MONITOR.TabStop = False
        Me.GB_CH1_MONITOR.Text = "Channel 1"
        '
        'GB_CH1_VALUES
        '
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT_IN1_SENSTEMP_VALUE)
        Me.GB_CH1_VALUES.Controls.Add(Me.LBL_CH1_CJ_Temp)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT_IN1_CJUNCTION_TEMP)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label1)
        Me.GB_CH1_VALUES.Controls.Add(Me.Label2)
        Me.GB_CH1_VALUES.Controls.Add(Me.LBL_Head1_MeasValue)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT__VIRTUAL_OUT1)
        Me.GB_CH1_VALUES.Controls.Add(Me.TXT_IN1_MEAS_VALUE)
        Me.GB_CH1_VALUES.Controls.Add(Me.LB_Ch1_Temp)
        Me.GB_CH1_VALUES.Controls.Add(Me.LBL_Head1_Temperature)
        Me.GB_CH1_VALUES.Controls.Add(Me.LBL_Head1_Value)
        Me.GB_CH1_VALUES.Location = New System.Drawing.Point(7, 16)
        Me.GB_CH1_VALUES.MaximumSize = New System.Drawing.Size(297, 85)
        Me.GB_CH1_VALUES.MinimumSize = New System.Drawing.Size(297, 85)
        Me.GB_CH1_VALUES.Name = "GB_CH1_VALUES"
        Me.GB_CH1_VALUES.Size = New System.Drawing.Size(297, 85)
        Me.GB_CH1_VALUES.TabIndex = 118
        Me.GB_CH1_VALUES.TabStop = False
        Me.GB_CH1_VALUES.Text = "Field values"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(270, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "[µA]"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(97, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 20)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Theoretical output"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_Ch1_Temp
        '
        Me.LB_Ch1_Temp.AutoSize = True
        Me.LB_Ch1_Temp.Location = New System.Drawing.Point(270, 39)
        Me.LB_Ch1_Temp.Name = "LB_Ch1_Temp"
        Me.LB_Ch1_Temp.Size = New System.Drawing.Size(24, 13)
        Me.LB_Ch1_Temp.TabIndex = 60
        Me.LB_Ch1_Temp.Text = "[°C]"
        '
        'LBL_Head1_Value
        '
        Me.LBL_Head1_Value.AutoSize = True
        Me.LBL_Head1_Value.Location = New System.Drawing.Point(270, 18)
        Me.LBL_Head1_Value.Name = "LBL_Head1_Value"
        Me.LBL_Head1_Value.Size = New System.Drawing.Size(24, 13)
        Me.LBL_Head1_Value.TabIndex = 59
        Me.LBL_Head1_Value.Text = "[°C]"
        '
        'GB_Head1_Min_Max
        '
        Me.GB_Head1_Min_Max.Controls.Add(Me.BT_RESET_HEAD1)
        Me.GB_Head1_Min_Max.Controls.Add(Me.TXT_IN1_SENS_MIN_TEMP)
        Me.GB_Head1_Min_Max.Controls.Add(Me.LBL_Head1_TMax)
        Me.GB_Head1_Min_Max.Controls.Add(Me.TXT_IN1_SENS_MAX_TEMP)
        Me.GB_Head1_Min_Max.Controls.Add(Me.LBL_Head1_TMin)
        Me.GB_Head1_Min_Max.Controls.Add(Me.LBL_Head1_TMinUnit)
        Me.GB_Head1_Min_Max.Controls.Add(Me.LBL_Head1_TMaxUnit)
        Me.GB_Head1_Min_Max.Location = New System.Drawing.Point(6, 101)
        Me.GB_Head1_Min_Max.Name = "GB_Head1_Min_Max"
        Me.GB_Head1_Min_Max.Size = New System.Drawing.Size(297, 92)
        Me.GB_Head1_Min_Max.TabIndex = 116
        Me.GB_Head1_Min_Max.TabStop = False
        Me.GB_Head1_Min_Max.Text = "Sensor working temperature"
        '
        'BT_RESET_HEAD1
        '
        Me.BT_RESET_HEAD1.Location = New System.Drawing.Point(89, 66)
        Me.BT_RESET_HEAD1.Name = "BT_RESET_HEAD1"
        Me.BT_RESET_HEAD1.Size = New System.Drawing.Size(119, 23)
        Me.BT_RESET_HEAD1.TabIndex = 67
        Me.BT_RESET_HEAD1.Text = "Reset values"
        Me.BT_RESET_HEAD1.UseVisualStyleBackColor = True
        '
        'LBL_Head1_TMinUnit
        '
        Me.LBL_Head1_TMinUnit.AutoSize = True
        Me.LBL_Head1_TMinUnit.Location = New System.Drawing.Point(270, 19)
        Me.LBL_Head1_TMinUnit.Name = "LBL_Head1_TMinUnit"
        Me.LBL_Head1_TMinUnit.Size = New System.Drawing.Size(24, 13)
        Me.LBL_Head1_TMinUnit.TabIndex = 65
        Me.LBL_Head1_TMinUnit.Text = "[°C]"
        '
        'LBL_Head1_TMaxUnit
        '
        Me.LBL_Head1_TMaxUnit.AutoSize = True
        Me.LBL_Head1_TMaxUnit.Location = New System.Drawing.Point(270, 44)
        Me.LBL_Head1_TMaxUnit.Name = "LBL_Head1_TMaxUnit"
        Me.LBL_Head1_TMaxUnit.Size = New System.Drawing.Size(24, 13)
        Me.LBL_Head1_TMaxUnit.TabIndex = 66
        Me.LBL_Head1_TMaxUnit.Text = "[°C]"
        '
        'LBL_CH1_Faults
        '
        Me.LBL_CH1_Faults.AutoSize = True
        Me.LBL_CH1_Faults.Location = New System.Drawing.Point(7, 199)
        Me.LBL_CH1_Faults.Name = "LBL_CH1_Faults"
        Me.LBL_CH1_Faults.Size = New System.Drawing.Size(35, 13)
        Me.LBL_CH1_Faults.TabIndex = 115
        Me.LBL_CH1_Faults.Text = "Faults"
        '
        'CUM_AO_SAT_1
        '
        Me.CUM_AO_SAT_1._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_AO_SAT_1._Text = "Output saturation"
        Me.CUM_AO_SAT_1.AccessibleName = ""
        Me.CUM_AO_SAT_1.Location = New System.Drawing.Point(6, 327)
        Me.CUM_AO_SAT_1.Name = "CUM_AO_SAT_1"
        Me.CUM_AO_SAT_1.Size = New System.Drawing.Size(169, 25)
        Me.CUM_AO_SAT_1.TabIndex = 111
        '
        'CUM_FLT_IN_SPEC_1
        '
        Me.CUM_FLT_IN_SPEC_1._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_SPEC_1._Text = "Sensor out of specification"
        Me.CUM_FLT_IN_SPEC_1.AccessibleName = ""
        Me.CUM_FLT_IN_SPEC_1.Location = New System.Drawing.Point(6, 300)
        Me.CUM_FLT_IN_SPEC_1.Name = "CUM_FLT_IN_SPEC_1"
        Me.CUM_FLT_IN_SPEC_1.Size = New System.Drawing.Size(169, 25)
        Me.CUM_FLT_IN_SPEC_1.TabIndex = 109
        '
        'CUM_FLT_IN_CAB_1
        '
        Me.CUM_FLT_IN_CAB_1._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_CAB_1._Text = "Cable resistance"
        Me.CUM_FLT_IN_CAB_1.AccessibleName = ""
        Me.CUM_FLT_IN_CAB_1.Location = New System.Drawing.Point(6, 273)
        Me.CUM_FLT_IN_CAB_1.Name = "CUM_FLT_IN_CAB_1"
        Me.CUM_FLT_IN_CAB_1.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_CAB_1.TabIndex = 107
        '
        'CUM_FLT_IN_CJN_1
        '
        Me.CUM_FLT_IN_CJN_1._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_CJN_1._Text = "Cold junction"
        Me.CUM_FLT_IN_CJN_1.AccessibleName = ""
        Me.CUM_FLT_IN_CJN_1.Location = New System.Drawing.Point(6, 246)
        Me.CUM_FLT_IN_CJN_1.Name = "CUM_FLT_IN_CJN_1"
        Me.CUM_FLT_IN_CJN_1.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_CJN_1.TabIndex = 105
        '
        'CUM_FLT_IN_OPN_1
        '
        Me.CUM_FLT_IN_OPN_1._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_OPN_1._Text = "Open / burnout"
        Me.CUM_FLT_IN_OPN_1.Location = New System.Drawing.Point(6, 219)
        Me.CUM_FLT_IN_OPN_1.Name = "CUM_FLT_IN_OPN_1"
        Me.CUM_FLT_IN_OPN_1.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_OPN_1.TabIndex = 103
        '
        'GB_CH2_MONITOR
        '
        Me.GB_CH2_MONITOR.Controls.Add(Me.GB_CH2_VALUES)
        Me.GB_CH2_MONITOR.Controls.Add(Me.GB_Head2_Min_Max)
        Me.GB_CH2_MONITOR.Controls.Add(Me.CUM_AO_SAT_2)
        Me.GB_CH2_MONITOR.Controls.Add(Me.Label13)
        Me.GB_CH2_MONITOR.Controls.Add(Me.CUM_FLT_IN_SPEC_2)
        Me.GB_CH2_MONITOR.Controls.Add(Me.CUM_FLT_IN_CAB_2)
        Me.GB_CH2_MONITOR.Controls.Add(Me.CUM_FLT_IN_CJN_2)
        Me.GB_CH2_MONITOR.Controls.Add(Me.CUM_FLT_IN_OPN_2)
        Me.GB_CH2_MONITOR.Location = New System.Drawing.Point(391, 3)
        Me.GB_CH2_MONITOR.MaximumSize = New System.Drawing.Size(310, 355)
        Me.GB_CH2_MONITOR.MinimumSize = New System.Drawing.Size(310, 355)
        Me.GB_CH2_MONITOR.Name = "GB_CH2_MONITOR"
        Me.GB_CH2_MONITOR.Size = New System.Drawing.Size(310, 355)
        Me.GB_CH2_MONITOR.TabIndex = 112
        Me.GB_CH2_MONITOR.TabStop = False
        Me.GB_CH2_MONITOR.Text = "Channel 2"
        '
        'GB_CH2_VALUES
        '
        Me.GB_CH2_VALUES.Controls.Add(Me.LBL_CH2_CJ_Temp)
        Me.GB_CH2_VALUES.Controls.Add(Me.TXT_IN2_CJUNCTION_TEMP)
        Me.GB_CH2_VALUES.Controls.Add(Me.LBL_Head2_Temperature)
        Me.GB_CH2_VALUES.Controls.Add(Me.LB_Ch2_Temp)
        Me.GB_CH2_VALUES.Controls.Add(Me.TXT__VIRTUAL_OUT2)
        Me.GB_CH2_VALUES.Controls.Add(Me.Label5)
        Me.GB_CH2_VALUES.Controls.Add(Me.LBL_Head2_Value)
        Me.GB_CH2_VALUES.Controls.Add(Me.TXT_IN2_MEAS_VALUE)
        Me.GB_CH2_VALUES.Controls.Add(Me.LBL_Head2_MeasValue)
        Me.GB_CH2_VALUES.Controls.Add(Me.Label4)
        Me.GB_CH2_VALUES.Controls.Add(Me.TXT_IN2_SENSTEMP_VALUE)
        Me.GB_CH2_VALUES.Location = New System.Drawing.Point(7, 16)
        Me.GB_CH2_VALUES.MaximumSize = New System.Drawing.Size(297, 85)
        Me.GB_CH2_VALUES.MinimumSize = New System.Drawing.Size(297, 85)
        Me.GB_CH2_VALUES.Name = "GB_CH2_VALUES"
        Me.GB_CH2_VALUES.Size = New System.Drawing.Size(297, 85)
        Me.GB_CH2_VALUES.TabIndex = 118
        Me.GB_CH2_VALUES.TabStop = False
        Me.GB_CH2_VALUES.Text = "Field values"
        '
        'LB_Ch2_Temp
        '
        Me.LB_Ch2_Temp.AutoSize = True
        Me.LB_Ch2_Temp.Location = New System.Drawing.Point(270, 39)
        Me.LB_Ch2_Temp.Name = "LB_Ch2_Temp"
        Me.LB_Ch2_Temp.Size = New System.Drawing.Size(24, 13)
        Me.LB_Ch2_Temp.TabIndex = 115
        Me.LB_Ch2_Temp.Text = "[°C]"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(97, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 20)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Theoretical output"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Head2_Value
        '
        Me.LBL_Head2_Value.AutoSize = True
        Me.LBL_Head2_Value.Location = New System.Drawing.Point(270, 18)
        Me.LBL_Head2_Value.Name = "LBL_Head2_Value"
        Me.LBL_Head2_Value.Size = New System.Drawing.Size(24, 13)
        Me.LBL_Head2_Value.TabIndex = 117
        Me.LBL_Head2_Value.Text = "[°C]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 116
        Me.Label4.Text = "[µA]"
        '
        'GB_Head2_Min_Max
        '
        Me.GB_Head2_Min_Max.Controls.Add(Me.BT_RESET_HEAD2)
        Me.GB_Head2_Min_Max.Controls.Add(Me.TXT_IN2_SENS_MIN_TEMP)
        Me.GB_Head2_Min_Max.Controls.Add(Me.LBL_Head2_TMax)
        Me.GB_Head2_Min_Max.Controls.Add(Me.TXT_IN2_SENS_MAX_TEMP)
        Me.GB_Head2_Min_Max.Controls.Add(Me.LBL_Head2_TMin)
        Me.GB_Head2_Min_Max.Controls.Add(Me.LBL_Head2_TMinUnit)
        Me.GB_Head2_Min_Max.Controls.Add(Me.LBL_Head2_TMaxUnit)
        Me.GB_Head2_Min_Max.Location = New System.Drawing.Point(6, 101)
        Me.GB_Head2_Min_Max.Name = "GB_Head2_Min_Max"
        Me.GB_Head2_Min_Max.Size = New System.Drawing.Size(297, 92)
        Me.GB_Head2_Min_Max.TabIndex = 117
        Me.GB_Head2_Min_Max.TabStop = False
        Me.GB_Head2_Min_Max.Text = "Sensor working temperature"
        '
        'BT_RESET_HEAD2
        '
        Me.BT_RESET_HEAD2.Location = New System.Drawing.Point(89, 66)
        Me.BT_RESET_HEAD2.Name = "BT_RESET_HEAD2"
        Me.BT_RESET_HEAD2.Size = New System.Drawing.Size(119, 23)
        Me.BT_RESET_HEAD2.TabIndex = 67
        Me.BT_RESET_HEAD2.Text = "Reset values"
        Me.BT_RESET_HEAD2.UseVisualStyleBackColor = True
        '
        'LBL_Head2_TMinUnit
        '
        Me.LBL_Head2_TMinUnit.AutoSize = True
        Me.LBL_Head2_TMinUnit.Location = New System.Drawing.Point(270, 22)
        Me.LBL_Head2_TMinUnit.Name = "LBL_Head2_TMinUnit"
        Me.LBL_Head2_TMinUnit.Size = New System.Drawing.Size(24, 13)
        Me.LBL_Head2_TMinUnit.TabIndex = 91
        Me.LBL_Head2_TMinUnit.Text = "[°C]"
        '
        'LBL_Head2_TMaxUnit
        '
        Me.LBL_Head2_TMaxUnit.AutoSize = True
        Me.LBL_Head2_TMaxUnit.Location = New System.Drawing.Point(270, 47)
        Me.LBL_Head2_TMaxUnit.Name = "LBL_Head2_TMaxUnit"
        Me.LBL_Head2_TMaxUnit.Size = New System.Drawing.Size(24, 13)
        Me.LBL_Head2_TMaxUnit.TabIndex = 92
        Me.LBL_Head2_TMaxUnit.Text = "[°C]"
        '
        'CUM_AO_SAT_2
        '
        Me.CUM_AO_SAT_2._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_AO_SAT_2._Text = "Output saturation"
        Me.CUM_AO_SAT_2.AccessibleName = ""
        Me.CUM_AO_SAT_2.Location = New System.Drawing.Point(6, 327)
        Me.CUM_AO_SAT_2.Name = "CUM_AO_SAT_2"
        Me.CUM_AO_SAT_2.Size = New System.Drawing.Size(169, 25)
        Me.CUM_AO_SAT_2.TabIndex = 112
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 199)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "Faults"
        '
        'CUM_FLT_IN_SPEC_2
        '
        Me.CUM_FLT_IN_SPEC_2._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_SPEC_2._Text = "Sensor out of specification"
        Me.CUM_FLT_IN_SPEC_2.AccessibleName = ""
        Me.CUM_FLT_IN_SPEC_2.Location = New System.Drawing.Point(6, 300)
        Me.CUM_FLT_IN_SPEC_2.Name = "CUM_FLT_IN_SPEC_2"
        Me.CUM_FLT_IN_SPEC_2.Size = New System.Drawing.Size(169, 25)
        Me.CUM_FLT_IN_SPEC_2.TabIndex = 110
        '
        'CUM_FLT_IN_CAB_2
        '
        Me.CUM_FLT_IN_CAB_2._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_CAB_2._Text = "Cable resistance"
        Me.CUM_FLT_IN_CAB_2.AccessibleName = ""
        Me.CUM_FLT_IN_CAB_2.Location = New System.Drawing.Point(6, 273)
        Me.CUM_FLT_IN_CAB_2.Name = "CUM_FLT_IN_CAB_2"
        Me.CUM_FLT_IN_CAB_2.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_CAB_2.TabIndex = 108
        '
        'CUM_FLT_IN_CJN_2
        '
        Me.CUM_FLT_IN_CJN_2._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_CJN_2._Text = "Cold junction"
        Me.CUM_FLT_IN_CJN_2.AccessibleName = ""
        Me.CUM_FLT_IN_CJN_2.Location = New System.Drawing.Point(6, 246)
        Me.CUM_FLT_IN_CJN_2.Name = "CUM_FLT_IN_CJN_2"
        Me.CUM_FLT_IN_CJN_2.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_CJN_2.TabIndex = 106
        '
        'CUM_FLT_IN_OPN_2
        '
        Me.CUM_FLT_IN_OPN_2._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.CUM_FLT_IN_OPN_2._Text = "Open / burnout"
        Me.CUM_FLT_IN_OPN_2.Location = New System.Drawing.Point(6, 219)
        Me.CUM_FLT_IN_OPN_2.Name = "CUM_FLT_IN_OPN_2"
        Me.CUM_FLT_IN_OPN_2.Size = New System.Drawing.Size(150, 25)
        Me.CUM_FLT_IN_OPN_2.TabIndex = 104
        '
        'GB_ALARM_STATUS
        '
        Me.GB_ALARM_STATUS.Controls.Add(Me.ARLM_2)
        Me.GB_ALARM_STATUS.Location = New System.Drawing.Point(391, 364)
        Me.GB_ALARM_STATUS.Name = "GB_ALARM_STATUS"
        Me.GB_ALARM_STATUS.Size = New System.Drawing.Size(311, 82)
        Me.GB_ALARM_STATUS.TabIndex = 113
        Me.GB_ALARM_STATUS.TabStop = False
        Me.GB_ALARM_STATUS.Text = "Alarm status"
        '
        'ARLM_2
        '
        Me.ARLM_2._Stauts = D5072_73_Rev3.CustomCBox.StatusEnum.Inactive
        Me.ARLM_2._Text = "Alarm B"
        Me.ARLM_2.Location = New System.Drawing.Point(6, 17)
        Me.ARLM_2.Name = "ARLM_2"
        Me.ARLM_2.Size = New System.Drawing.Size(150, 25)
        Me.ARLM_2.TabIndex = 103
        '
        'Pnl_Monitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_ALARM_STATUS)
        Me.Controls.Add(Me.GB_CH2_MONITOR)
        Me.Controls.Add(Me.GB_CH1_MONITOR)
        Me.Controls.Add(Me.GB_CUMULATIVE_FAULTS)
        Me.MaximumSize = New System.Drawing.Size(777, 450)
        Me.MinimumSize = New System.Drawing.Size(777, 450)
        Me.Name = "Pnl_Monitor"
        Me.Size = New System.Drawing.Size(777, 450)
        Me.GB_CUMULATIVE_FAULTS.ResumeLayout(False)
        Me.GB_CH1_MONITOR.ResumeLayout(False)
        Me.GB_CH1_MONITOR.PerformLayout()
        Me.GB_CH1_VALUES.ResumeLayout(False)
        Me.GB_CH1_VALUES.PerformLayout()
        Me.GB_Head1_Min_Max.ResumeLayout(False)
        Me.GB_Head1_Min_Max.PerformLayout()
        Me.GB_CH2_MONITOR.ResumeLayout(False)
        Me.GB_CH2_MONITOR.PerformLayout()
        Me.GB_CH2_VALUES.ResumeLayout(False)
        Me.GB_CH2_VALUES.PerformLayout()
        Me.GB_Head2_Min_Max.ResumeLayout(False)
        Me.GB_Head2_Min_Max.PerformLayout()
        Me.GB_ALARM_STATUS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TXT__VIRTUAL_OUT1 As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head1_MeasValue As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_MEAS_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head1_Temperature As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_SENSTEMP_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LBL_CH1_CJ_Temp As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_CJUNCTION_TEMP As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head1_TMax As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_SENS_MAX_TEMP As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head1_TMin As System.Windows.Forms.Label
    Public WithEvents TXT_IN1_SENS_MIN_TEMP As System.Windows.Forms.TextBox
    Friend WithEvents LBL_CH2_CJ_Temp As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_CJUNCTION_TEMP As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head2_Temperature As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_SENSTEMP_VALUE As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head2_MeasValue As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_MEAS_VALUE As System.Windows.Forms.TextBox
    Public WithEvents TXT__VIRTUAL_OUT2 As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head2_TMax As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_SENS_MAX_TEMP As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Head2_TMin As System.Windows.Forms.Label
    Public WithEvents TXT_IN2_SENS_MIN_TEMP As System.Windows.Forms.TextBox
    Friend WithEvents GB_CUMULATIVE_FAULTS As System.Windows.Forms.GroupBox
    Friend WithEvents CUM_FLT_IN_CAB_1 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_IN_CJN_2 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_IN_CJN_1 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_IN_OPN_2 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_IN_OPN_1 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_CFG As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_INT As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_AO_SAT_1 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_IN_SPEC_2 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_IN_SPEC_1 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_FLT_IN_CAB_2 As D5072_73_Rev3.CustomCBox
    Friend WithEvents CUM_AO_SAT_2 As D5072_73_Rev3.CustomCBox
    Friend WithEvents GB_CH1_MONITOR As System.Windows.Forms.GroupBox
    Friend WithEvents LB_Ch1_Temp As System.Windows.Forms.Label
    Friend WithEvents LBL_Head1_TMaxUnit As System.Windows.Forms.Label
    Friend WithEvents LBL_Head1_TMinUnit As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GB_CH2_MONITOR As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LBL_Head2_TMaxUnit As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LBL_Head2_TMinUnit As System.Windows.Forms.Label
    Friend WithEvents LB_Ch2_Temp As System.Windows.Forms.Label
    Friend WithEvents LBL_CH1_Faults As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ARLM_2 As D5072_73_Rev3.CustomCBox
    Friend WithEvents GB_ALARM_STATUS As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Head1_Min_Max As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Head2_Min_Max As System.Windows.Forms.GroupBox
    Public WithEvents BT_RESET_HEAD1 As System.Windows.Forms.Button
    Public WithEvents BT_RESET_HEAD2 As System.Windows.Forms.Button
    Friend WithEvents GB_CH1_VALUES As System.Windows.Forms.GroupBox
    Friend WithEvents GB_CH2_VALUES As System.Windows.Forms.GroupBox
    Public WithEvents LBL_Head1_Value As System.Windows.Forms.Label
    Public WithEvents LBL_Head2_Value As System.Windows.Forms.Label

End Class
