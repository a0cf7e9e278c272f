<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Monitor_Debug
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
        Me.LBL_Unit = New System.Windows.Forms.GroupBox()
        Me.FLT_IN2_OPEN_BURNOUT = New D5072SD_087_Rev3.CustomCBox()
        Me.FLT_IN1_OPEN_BURNOUT = New D5072SD_087_Rev3.CustomCBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FLT_OUTPUT2_CFG = New D5072SD_087_Rev3.CustomCBox()
        Me.FLT_HEAD2_CFG = New D5072SD_087_Rev3.CustomCBox()
        Me.FLT_WRONG_COMMAND = New D5072SD_087_Rev3.CustomCBox()
        Me.FLT_OUTPUT1_CFG = New D5072SD_087_Rev3.CustomCBox()
        Me.FLT_HEAD1_CFG = New D5072SD_087_Rev3.CustomCBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FLT_EEPROM_COMM = New D5072SD_087_Rev3.CustomCBox()
        Me.FLT_HEAD2_COMM = New D5072SD_087_Rev3.CustomCBox()
        Me.FLT_HEAD1_COMM = New D5072SD_087_Rev3.CustomCBox()
        Me.GB_COMMUNICATION = New System.Windows.Forms.GroupBox()
        Me.LBL_HEAD2_FAULTS = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LBL_HEAD1_FAULTS = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LBL_Serial_Ok_cnt = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LBL_Serial_flt_cnt = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBL_HEAD2_OK = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LBL_HEAD1_OK = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LBL_Modbus_OK_cnt = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBL_Mbus_flt_cnt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FLT_INT_ID = New D5072SD_087_Rev3.CustomCBox()
        Me.LBL_Unit.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GB_COMMUNICATION.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBL_Unit
        '
        Me.LBL_Unit.Controls.Add(Me.FLT_IN2_OPEN_BURNOUT)
        Me.LBL_Unit.Controls.Add(Me.FLT_IN1_OPEN_BURNOUT)
        Me.LBL_Unit.Location = New System.Drawing.Point(101, 30)
        Me.LBL_Unit.Name = "LBL_Unit"
        Me.LBL_Unit.Size = New System.Drawing.Size(368, 119)
        Me.LBL_Unit.TabIndex = 133
        Me.LBL_Unit.TabStop = False
        Me.LBL_Unit.Text = "Input"
        '
        'FLT_IN2_OPEN_BURNOUT
        '
        Me.FLT_IN2_OPEN_BURNOUT._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_IN2_OPEN_BURNOUT._Text = "Input 2 open / burnout"
        Me.FLT_IN2_OPEN_BURNOUT.Location = New System.Drawing.Point(19, 63)
        Me.FLT_IN2_OPEN_BURNOUT.Name = "FLT_IN2_OPEN_BURNOUT"
        Me.FLT_IN2_OPEN_BURNOUT.Size = New System.Drawing.Size(150, 25)
        Me.FLT_IN2_OPEN_BURNOUT.TabIndex = 5
        '
        'FLT_IN1_OPEN_BURNOUT
        '
        Me.FLT_IN1_OPEN_BURNOUT._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_IN1_OPEN_BURNOUT._Text = "Input 1 open / burnout"
        Me.FLT_IN1_OPEN_BURNOUT.Location = New System.Drawing.Point(19, 31)
        Me.FLT_IN1_OPEN_BURNOUT.Name = "FLT_IN1_OPEN_BURNOUT"
        Me.FLT_IN1_OPEN_BURNOUT.Size = New System.Drawing.Size(150, 25)
        Me.FLT_IN1_OPEN_BURNOUT.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FLT_OUTPUT2_CFG)
        Me.GroupBox2.Controls.Add(Me.FLT_HEAD2_CFG)
        Me.GroupBox2.Controls.Add(Me.FLT_WRONG_COMMAND)
        Me.GroupBox2.Controls.Add(Me.FLT_OUTPUT1_CFG)
        Me.GroupBox2.Controls.Add(Me.FLT_HEAD1_CFG)
        Me.GroupBox2.Location = New System.Drawing.Point(101, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(368, 119)
        Me.GroupBox2.TabIndex = 131
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Configuration"
        '
        'FLT_OUTPUT2_CFG
        '
        Me.FLT_OUTPUT2_CFG._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_OUTPUT2_CFG._Text = "Output 2 configuration"
        Me.FLT_OUTPUT2_CFG.Location = New System.Drawing.Point(200, 51)
        Me.FLT_OUTPUT2_CFG.Name = "FLT_OUTPUT2_CFG"
        Me.FLT_OUTPUT2_CFG.Size = New System.Drawing.Size(150, 25)
        Me.FLT_OUTPUT2_CFG.TabIndex = 8
        '
        'FLT_HEAD2_CFG
        '
        Me.FLT_HEAD2_CFG._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_HEAD2_CFG._Text = "Head 2 configuration"
        Me.FLT_HEAD2_CFG.Location = New System.Drawing.Point(200, 20)
        Me.FLT_HEAD2_CFG.Name = "FLT_HEAD2_CFG"
        Me.FLT_HEAD2_CFG.Size = New System.Drawing.Size(150, 25)
        Me.FLT_HEAD2_CFG.TabIndex = 7
        '
        'FLT_WRONG_COMMAND
        '
        Me.FLT_WRONG_COMMAND._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_WRONG_COMMAND._Text = "Wrong command"
        Me.FLT_WRONG_COMMAND.Location = New System.Drawing.Point(19, 82)
        Me.FLT_WRONG_COMMAND.Name = "FLT_WRONG_COMMAND"
        Me.FLT_WRONG_COMMAND.Size = New System.Drawing.Size(150, 25)
        Me.FLT_WRONG_COMMAND.TabIndex = 5
        '
        'FLT_OUTPUT1_CFG
        '
        Me.FLT_OUTPUT1_CFG._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_OUTPUT1_CFG._Text = "Output 1 configuration"
        Me.FLT_OUTPUT1_CFG.Location = New System.Drawing.Point(19, 51)
        Me.FLT_OUTPUT1_CFG.Name = "FLT_OUTPUT1_CFG"
        Me.FLT_OUTPUT1_CFG.Size = New System.Drawing.Size(150, 25)
        Me.FLT_OUTPUT1_CFG.TabIndex = 4
        '
        'FLT_HEAD1_CFG
        '
        Me.FLT_HEAD1_CFG._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_HEAD1_CFG._Text = "Head 1 configuration"
        Me.FLT_HEAD1_CFG.Location = New System.Drawing.Point(19, 20)
        Me.FLT_HEAD1_CFG.Name = "FLT_HEAD1_CFG"
        Me.FLT_HEAD1_CFG.Size = New System.Drawing.Size(150, 25)
        Me.FLT_HEAD1_CFG.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FLT_INT_ID)
        Me.GroupBox1.Controls.Add(Me.FLT_EEPROM_COMM)
        Me.GroupBox1.Controls.Add(Me.FLT_HEAD2_COMM)
        Me.GroupBox1.Controls.Add(Me.FLT_HEAD1_COMM)
        Me.GroupBox1.Location = New System.Drawing.Point(475, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 119)
        Me.GroupBox1.TabIndex = 130
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Internal / hardware"
        '
        'FLT_EEPROM_COMM
        '
        Me.FLT_EEPROM_COMM._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_EEPROM_COMM._Text = "Eeprom integrity error"
        Me.FLT_EEPROM_COMM.Location = New System.Drawing.Point(19, 89)
        Me.FLT_EEPROM_COMM.Name = "FLT_EEPROM_COMM"
        Me.FLT_EEPROM_COMM.Size = New System.Drawing.Size(150, 25)
        Me.FLT_EEPROM_COMM.TabIndex = 2
        '
        'FLT_HEAD2_COMM
        '
        Me.FLT_HEAD2_COMM._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_HEAD2_COMM._Text = "Head 2 communication"
        Me.FLT_HEAD2_COMM.Location = New System.Drawing.Point(19, 64)
        Me.FLT_HEAD2_COMM.Name = "FLT_HEAD2_COMM"
        Me.FLT_HEAD2_COMM.Size = New System.Drawing.Size(150, 25)
        Me.FLT_HEAD2_COMM.TabIndex = 1
        '
        'FLT_HEAD1_COMM
        '
        Me.FLT_HEAD1_COMM._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_HEAD1_COMM._Text = "Head 1 communication"
        Me.FLT_HEAD1_COMM.Location = New System.Drawing.Point(19, 39)
        Me.FLT_HEAD1_COMM.Name = "FLT_HEAD1_COMM"
        Me.FLT_HEAD1_COMM.Size = New System.Drawing.Size(150, 25)
        Me.FLT_HEAD1_COMM.TabIndex = 0
        '
        'GB_COMMUNICATION
        '
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_HEAD2_FAULTS)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label11)
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_HEAD1_FAULTS)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label10)
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_Serial_Ok_cnt)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label4)
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_Serial_flt_cnt)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label8)
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_HEAD2_OK)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label7)
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_HEAD1_OK)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label5)
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_Modbus_OK_cnt)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label3)
        Me.GB_COMMUNICATION.Controls.Add(Me.LBL_Mbus_flt_cnt)
        Me.GB_COMMUNICATION.Controls.Add(Me.Label1)
        Me.GB_COMMUNICATION.Location = New System.Drawing.Point(101, 280)
        Me.GB_COMMUNICATION.Name = "GB_COMMUNICATION"
        Me.GB_COMMUNICATION.Size = New System.Drawing.Size(368, 175)
        Me.GB_COMMUNICATION.TabIndex = 134
        Me.GB_COMMUNICATION.TabStop = False
        Me.GB_COMMUNICATION.Text = "Communication"
        '
        'LBL_HEAD2_FAULTS
        '
        Me.LBL_HEAD2_FAULTS.AutoSize = True
        Me.LBL_HEAD2_FAULTS.Location = New System.Drawing.Point(166, 143)
        Me.LBL_HEAD2_FAULTS.Name = "LBL_HEAD2_FAULTS"
        Me.LBL_HEAD2_FAULTS.Size = New System.Drawing.Size(16, 13)
        Me.LBL_HEAD2_FAULTS.TabIndex = 15
        Me.LBL_HEAD2_FAULTS.Text = "---"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Head 2 faults:"
        '
        'LBL_HEAD1_FAULTS
        '
        Me.LBL_HEAD1_FAULTS.AutoSize = True
        Me.LBL_HEAD1_FAULTS.Location = New System.Drawing.Point(166, 107)
        Me.LBL_HEAD1_FAULTS.Name = "LBL_HEAD1_FAULTS"
        Me.LBL_HEAD1_FAULTS.Size = New System.Drawing.Size(16, 13)
        Me.LBL_HEAD1_FAULTS.TabIndex = 13
        Me.LBL_HEAD1_FAULTS.Text = "---"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Head 1 faults:"
        '
        'LBL_Serial_Ok_cnt
        '
        Me.LBL_Serial_Ok_cnt.AutoSize = True
        Me.LBL_Serial_Ok_cnt.Location = New System.Drawing.Point(166, 71)
        Me.LBL_Serial_Ok_cnt.Name = "LBL_Serial_Ok_cnt"
        Me.LBL_Serial_Ok_cnt.Size = New System.Drawing.Size(16, 13)
        Me.LBL_Serial_Ok_cnt.TabIndex = 11
        Me.LBL_Serial_Ok_cnt.Text = "---"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Serial communication OK:"
        '
        'LBL_Serial_flt_cnt
        '
        Me.LBL_Serial_flt_cnt.AutoSize = True
        Me.LBL_Serial_flt_cnt.Location = New System.Drawing.Point(166, 53)
        Me.LBL_Serial_flt_cnt.Name = "LBL_Serial_flt_cnt"
        Me.LBL_Serial_flt_cnt.Size = New System.Drawing.Size(16, 13)
        Me.LBL_Serial_flt_cnt.TabIndex = 9
        Me.LBL_Serial_flt_cnt.Text = "---"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Serial faults counter:"
        '
        'LBL_HEAD2_OK
        '
        Me.LBL_HEAD2_OK.AutoSize = True
        Me.LBL_HEAD2_OK.Location = New System.Drawing.Point(166, 125)
        Me.LBL_HEAD2_OK.Name = "LBL_HEAD2_OK"
        Me.LBL_HEAD2_OK.Size = New System.Drawing.Size(16, 13)
        Me.LBL_HEAD2_OK.TabIndex = 7
        Me.LBL_HEAD2_OK.Text = "---"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Head 2 OK:"
        '
        'LBL_HEAD1_OK
        '
        Me.LBL_HEAD1_OK.AutoSize = True
        Me.LBL_HEAD1_OK.Location = New System.Drawing.Point(166, 89)
        Me.LBL_HEAD1_OK.Name = "LBL_HEAD1_OK"
        Me.LBL_HEAD1_OK.Size = New System.Drawing.Size(16, 13)
        Me.LBL_HEAD1_OK.TabIndex = 5
        Me.LBL_HEAD1_OK.Text = "---"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Head 1 OK:"
        '
        'LBL_Modbus_OK_cnt
        '
        Me.LBL_Modbus_OK_cnt.AutoSize = True
        Me.LBL_Modbus_OK_cnt.Location = New System.Drawing.Point(166, 35)
        Me.LBL_Modbus_OK_cnt.Name = "LBL_Modbus_OK_cnt"
        Me.LBL_Modbus_OK_cnt.Size = New System.Drawing.Size(16, 13)
        Me.LBL_Modbus_OK_cnt.TabIndex = 3
        Me.LBL_Modbus_OK_cnt.Text = "---"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Modbus communication OK:"
        '
        'LBL_Mbus_flt_cnt
        '
        Me.LBL_Mbus_flt_cnt.AutoSize = True
        Me.LBL_Mbus_flt_cnt.Location = New System.Drawing.Point(166, 17)
        Me.LBL_Mbus_flt_cnt.Name = "LBL_Mbus_flt_cnt"
        Me.LBL_Mbus_flt_cnt.Size = New System.Drawing.Size(16, 13)
        Me.LBL_Mbus_flt_cnt.TabIndex = 1
        Me.LBL_Mbus_flt_cnt.Text = "---"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Modbus faults counter:"
        '
        'FLT_INT_ID
        '
        Me.FLT_INT_ID._Stauts = D5072SD_087_Rev3.CustomCBox.StatusEnum.Inactive
        Me.FLT_INT_ID._Text = "Module ID error"
        Me.FLT_INT_ID.Location = New System.Drawing.Point(19, 14)
        Me.FLT_INT_ID.Name = "FLT_INT_ID"
        Me.FLT_INT_ID.Size = New System.Drawing.Size(150, 25)
        Me.FLT_INT_ID.TabIndex = 3
        '
        'Pnl_Monitor_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_COMMUNICATION)
        Me.Controls.Add(Me.LBL_Unit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximumSize = New System.Drawing.Size(777, 484)
        Me.MinimumSize = New System.Drawing.Size(777, 484)
        Me.Name = "Pnl_Monitor_Debug"
        Me.Size = New System.Drawing.Size(777, 484)
        Me.LBL_Unit.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GB_COMMUNICATION.ResumeLayout(False)
        Me.GB_COMMUNICATION.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents LBL_Unit As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents FLT_EEPROM_COMM As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_HEAD2_COMM As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_HEAD1_COMM As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_IN2_OPEN_BURNOUT As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_IN1_OPEN_BURNOUT As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_OUTPUT2_CFG As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_HEAD2_CFG As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_WRONG_COMMAND As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_OUTPUT1_CFG As D5072SD_087_Rev3.CustomCBox
    Public WithEvents FLT_HEAD1_CFG As D5072SD_087_Rev3.CustomCBox
    Public WithEvents GB_COMMUNICATION As System.Windows.Forms.GroupBox
    Public WithEvents LBL_HEAD2_FAULTS As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents LBL_HEAD1_FAULTS As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LBL_Serial_Ok_cnt As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LBL_Serial_flt_cnt As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents LBL_HEAD2_OK As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LBL_HEAD1_OK As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LBL_Modbus_OK_cnt As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents LBL_Mbus_flt_cnt As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents FLT_INT_ID As D5072SD_087_Rev3.CustomCBox

End Class
