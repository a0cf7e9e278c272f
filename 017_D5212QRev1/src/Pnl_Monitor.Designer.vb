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
        Me.TXT_IN1_MEAS = New System.Windows.Forms.TextBox()
        Me.BT_START = New System.Windows.Forms.Button()
        Me.GB_OUT_FLT = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CC_IN4_OOF = New CommonDll.CC_Alarm()
        Me.CC_IN3_OOF = New CommonDll.CC_Alarm()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CC_IN2_OOF = New CommonDll.CC_Alarm()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CC_IN1_OOF = New CommonDll.CC_Alarm()
        Me.LB_FTL_BRNOUT = New System.Windows.Forms.Label()
        Me.GB_AlarmStatus1 = New System.Windows.Forms.GroupBox()
        Me.CC_ALR_A = New CommonDll.CC_Alarm()
        Me.lbl_Alarm1 = New System.Windows.Forms.Label()
        Me.LB_IN1 = New System.Windows.Forms.Label()
        Me.TXT_IN3_MEAS = New System.Windows.Forms.TextBox()
        Me.LB_IN3 = New System.Windows.Forms.Label()
        Me.LB_IN4 = New System.Windows.Forms.Label()
        Me.TXT_IN4_MEAS = New System.Windows.Forms.TextBox()
        Me.LB_IN2 = New System.Windows.Forms.Label()
        Me.TXT_IN2_MEAS = New System.Windows.Forms.TextBox()
        Me.GB_IN_MEAS = New System.Windows.Forms.GroupBox()
        Me.GB_OUT_VIRTUAL = New System.Windows.Forms.GroupBox()
        Me.LB_OUT1 = New System.Windows.Forms.Label()
        Me.LB_OUT4 = New System.Windows.Forms.Label()
        Me.TXT_VIRTUAL_OUT1 = New System.Windows.Forms.TextBox()
        Me.TXT_VIRTUAL_OUT4 = New System.Windows.Forms.TextBox()
        Me.LB_OUT2 = New System.Windows.Forms.Label()
        Me.LB_OUT3 = New System.Windows.Forms.Label()
        Me.TXT_VIRTUAL_OUT2 = New System.Windows.Forms.TextBox()
        Me.TXT_VIRTUAL_OUT3 = New System.Windows.Forms.TextBox()
        Me.GB_OUT_FLT.SuspendLayout()
        Me.GB_AlarmStatus1.SuspendLayout()
        Me.GB_IN_MEAS.SuspendLayout()
        Me.GB_OUT_VIRTUAL.SuspendLayout()
        Me.SuspendLayout()
        '
        'TXT_IN1_MEAS
        '
        Me.TXT_IN1_MEAS.Location = New System.Drawing.Point(65, 14)
        Me.TXT_IN1_MEAS.Name = "TXT_IN1_MEAS"
        Me.TXT_IN1_MEAS.ReadOnly = True
        Me.TXT_IN1_MEAS.Size = New System.Drawing.Size(73, 20)
        Me.TXT_IN1_MEAS.TabIndex = 0
        Me.TXT_IN1_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BT_START
        '
        Me.BT_START.BackColor = System.Drawing.Color.Transparent
        Me.BT_START.Location = New System.Drawing.Point(366, 26)
        Me.BT_START.Name = "BT_START"
        Me.BT_START.Size = New System.Drawing.Size(70, 70)
        Me.BT_START.TabIndex = 43
        Me.BT_START.Text = "Start"
        Me.BT_START.UseVisualStyleBackColor = False
        '
        'GB_OUT_FLT
        '
        Me.GB_OUT_FLT.Controls.Add(Me.Label3)
        Me.GB_OUT_FLT.Controls.Add(Me.CC_IN4_OOF)
        Me.GB_OUT_FLT.Controls.Add(Me.CC_IN3_OOF)
        Me.GB_OUT_FLT.Controls.Add(Me.Label2)
        Me.GB_OUT_FLT.Controls.Add(Me.CC_IN2_OOF)
        Me.GB_OUT_FLT.Controls.Add(Me.Label1)
        Me.GB_OUT_FLT.Controls.Add(Me.CC_IN1_OOF)
        Me.GB_OUT_FLT.Controls.Add(Me.LB_FTL_BRNOUT)
        Me.GB_OUT_FLT.Location = New System.Drawing.Point(472, 6)
        Me.GB_OUT_FLT.Name = "GB_OUT_FLT"
        Me.GB_OUT_FLT.Size = New System.Drawing.Size(147, 100)
        Me.GB_OUT_FLT.TabIndex = 44
        Me.GB_OUT_FLT.TabStop = False
        Me.GB_OUT_FLT.Text = "Outputs faults"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(22, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 20)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "IN4 Out of range"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CC_IN4_OOF
        '
        Me.CC_IN4_OOF._BoxColorIndex = 0
        Me.CC_IN4_OOF._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Red}
        Me.CC_IN4_OOF._ColorVisible = True
        Me.CC_IN4_OOF.Location = New System.Drawing.Point(7, 77)
        Me.CC_IN4_OOF.Name = "CC_IN4_OOF"
        Me.CC_IN4_OOF.Size = New System.Drawing.Size(10, 20)
        Me.CC_IN4_OOF.TabIndex = 35
        '
        'CC_IN3_OOF
        '
        Me.CC_IN3_OOF._BoxColorIndex = 0
        Me.CC_IN3_OOF._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Red}
        Me.CC_IN3_OOF._ColorVisible = True
        Me.CC_IN3_OOF.Location = New System.Drawing.Point(7, 56)
        Me.CC_IN3_OOF.Name = "CC_IN3_OOF"
        Me.CC_IN3_OOF.Size = New System.Drawing.Size(10, 20)
        Me.CC_IN3_OOF.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(22, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "IN3 Out of range"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CC_IN2_OOF
        '
        Me.CC_IN2_OOF._BoxColorIndex = 0
        Me.CC_IN2_OOF._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Red}
        Me.CC_IN2_OOF._ColorVisible = True
        Me.CC_IN2_OOF.Location = New System.Drawing.Point(7, 35)
        Me.CC_IN2_OOF.Name = "CC_IN2_OOF"
        Me.CC_IN2_OOF.Size = New System.Drawing.Size(10, 20)
        Me.CC_IN2_OOF.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(22, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "IN2 Out of range"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CC_IN1_OOF
        '
        Me.CC_IN1_OOF._BoxColorIndex = 0
        Me.CC_IN1_OOF._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Red}
        Me.CC_IN1_OOF._ColorVisible = True
        Me.CC_IN1_OOF.Location = New System.Drawing.Point(7, 14)
        Me.CC_IN1_OOF.Name = "CC_IN1_OOF"
        Me.CC_IN1_OOF.Size = New System.Drawing.Size(10, 20)
        Me.CC_IN1_OOF.TabIndex = 29
        '
        'LB_FTL_BRNOUT
        '
        Me.LB_FTL_BRNOUT.Location = New System.Drawing.Point(22, 14)
        Me.LB_FTL_BRNOUT.Name = "LB_FTL_BRNOUT"
        Me.LB_FTL_BRNOUT.Size = New System.Drawing.Size(104, 20)
        Me.LB_FTL_BRNOUT.TabIndex = 25
        Me.LB_FTL_BRNOUT.Text = "IN1 Out of range"
        Me.LB_FTL_BRNOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_AlarmStatus1
        '
        Me.GB_AlarmStatus1.Controls.Add(Me.CC_ALR_A)
        Me.GB_AlarmStatus1.Controls.Add(Me.lbl_Alarm1)
        Me.GB_AlarmStatus1.Location = New System.Drawing.Point(655, 9)
        Me.GB_AlarmStatus1.Name = "GB_AlarmStatus1"
        Me.GB_AlarmStatus1.Size = New System.Drawing.Size(105, 50)
        Me.GB_AlarmStatus1.TabIndex = 86
        Me.GB_AlarmStatus1.TabStop = False
        Me.GB_AlarmStatus1.Text = "Alarm Status"
        '
        'CC_ALR_A
        '
        Me.CC_ALR_A._BoxColorIndex = 0
        Me.CC_ALR_A._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Red}
        Me.CC_ALR_A._ColorVisible = True
        Me.CC_ALR_A.Location = New System.Drawing.Point(6, 20)
        Me.CC_ALR_A.Name = "CC_ALR_A"
        Me.CC_ALR_A.Size = New System.Drawing.Size(10, 20)
        Me.CC_ALR_A.TabIndex = 81
        '
        'lbl_Alarm1
        '
        Me.lbl_Alarm1.AutoSize = True
        Me.lbl_Alarm1.Location = New System.Drawing.Point(26, 23)
        Me.lbl_Alarm1.Name = "lbl_Alarm1"
        Me.lbl_Alarm1.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Alarm1.TabIndex = 84
        Me.lbl_Alarm1.Text = "Alarm A"
        '
        'LB_IN1
        '
        Me.LB_IN1.AutoSize = True
        Me.LB_IN1.Location = New System.Drawing.Point(9, 18)
        Me.LB_IN1.Name = "LB_IN1"
        Me.LB_IN1.Size = New System.Drawing.Size(40, 13)
        Me.LB_IN1.TabIndex = 89
        Me.LB_IN1.Text = "Input 1"
        '
        'TXT_IN3_MEAS
        '
        Me.TXT_IN3_MEAS.Location = New System.Drawing.Point(65, 54)
        Me.TXT_IN3_MEAS.Name = "TXT_IN3_MEAS"
        Me.TXT_IN3_MEAS.ReadOnly = True
        Me.TXT_IN3_MEAS.Size = New System.Drawing.Size(73, 20)
        Me.TXT_IN3_MEAS.TabIndex = 90
        Me.TXT_IN3_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LB_IN3
        '
        Me.LB_IN3.AutoSize = True
        Me.LB_IN3.Location = New System.Drawing.Point(9, 58)
        Me.LB_IN3.Name = "LB_IN3"
        Me.LB_IN3.Size = New System.Drawing.Size(40, 13)
        Me.LB_IN3.TabIndex = 91
        Me.LB_IN3.Text = "Input 3"
        '
        'LB_IN4
        '
        Me.LB_IN4.AutoSize = True
        Me.LB_IN4.Location = New System.Drawing.Point(9, 80)
        Me.LB_IN4.Name = "LB_IN4"
        Me.LB_IN4.Size = New System.Drawing.Size(40, 13)
        Me.LB_IN4.TabIndex = 95
        Me.LB_IN4.Text = "Input 4"
        '
        'TXT_IN4_MEAS
        '
        Me.TXT_IN4_MEAS.Location = New System.Drawing.Point(65, 75)
        Me.TXT_IN4_MEAS.Name = "TXT_IN4_MEAS"
        Me.TXT_IN4_MEAS.ReadOnly = True
        Me.TXT_IN4_MEAS.Size = New System.Drawing.Size(73, 20)
        Me.TXT_IN4_MEAS.TabIndex = 94
        Me.TXT_IN4_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LB_IN2
        '
        Me.LB_IN2.AutoSize = True
        Me.LB_IN2.Location = New System.Drawing.Point(9, 38)
        Me.LB_IN2.Name = "LB_IN2"
        Me.LB_IN2.Size = New System.Drawing.Size(40, 13)
        Me.LB_IN2.TabIndex = 93
        Me.LB_IN2.Text = "Input 2"
        '
        'TXT_IN2_MEAS
        '
        Me.TXT_IN2_MEAS.Location = New System.Drawing.Point(65, 34)
        Me.TXT_IN2_MEAS.Name = "TXT_IN2_MEAS"
        Me.TXT_IN2_MEAS.ReadOnly = True
        Me.TXT_IN2_MEAS.Size = New System.Drawing.Size(73, 20)
        Me.TXT_IN2_MEAS.TabIndex = 92
        Me.TXT_IN2_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GB_IN_MEAS
        '
        Me.GB_IN_MEAS.Controls.Add(Me.LB_IN1)
        Me.GB_IN_MEAS.Controls.Add(Me.LB_IN4)
        Me.GB_IN_MEAS.Controls.Add(Me.TXT_IN1_MEAS)
        Me.GB_IN_MEAS.Controls.Add(Me.TXT_IN4_MEAS)
        Me.GB_IN_MEAS.Controls.Add(Me.LB_IN2)
        Me.GB_IN_MEAS.Controls.Add(Me.LB_IN3)
        Me.GB_IN_MEAS.Controls.Add(Me.TXT_IN2_MEAS)
        Me.GB_IN_MEAS.Controls.Add(Me.TXT_IN3_MEAS)
        Me.GB_IN_MEAS.Location = New System.Drawing.Point(0, 5)
        Me.GB_IN_MEAS.Name = "GB_IN_MEAS"
        Me.GB_IN_MEAS.Size = New System.Drawing.Size(147, 100)
        Me.GB_IN_MEAS.TabIndex = 96
        Me.GB_IN_MEAS.TabStop = False
        Me.GB_IN_MEAS.Text = "Measured values [µA]"
        '
        'GB_OUT_VIRTUAL
        '
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.LB_OUT1)
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.LB_OUT4)
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.TXT_VIRTUAL_OUT1)
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.TXT_VIRTUAL_OUT4)
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.LB_OUT2)
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.LB_OUT3)
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.TXT_VIRTUAL_OUT2)
        Me.GB_OUT_VIRTUAL.Controls.Add(Me.TXT_VIRTUAL_OUT3)
        Me.GB_OUT_VIRTUAL.Location = New System.Drawing.Point(183, 6)
        Me.GB_OUT_VIRTUAL.Name = "GB_OUT_VIRTUAL"
        Me.GB_OUT_VIRTUAL.Size = New System.Drawing.Size(147, 100)
        Me.GB_OUT_VIRTUAL.TabIndex = 97
        Me.GB_OUT_VIRTUAL.TabStop = False
        Me.GB_OUT_VIRTUAL.Text = "Virtual outputs [µA]"
        '
        'LB_OUT1
        '
        Me.LB_OUT1.AutoSize = True
        Me.LB_OUT1.Location = New System.Drawing.Point(9, 18)
        Me.LB_OUT1.Name = "LB_OUT1"
        Me.LB_OUT1.Size = New System.Drawing.Size(48, 13)
        Me.LB_OUT1.TabIndex = 89
        Me.LB_OUT1.Text = "Output 1"
        '
        'LB_OUT4
        '
        Me.LB_OUT4.AutoSize = True
        Me.LB_OUT4.Location = New System.Drawing.Point(9, 80)
        Me.LB_OUT4.Name = "LB_OUT4"
        Me.LB_OUT4.Size = New System.Drawing.Size(48, 13)
        Me.LB_OUT4.TabIndex = 95
        Me.LB_OUT4.Text = "Output 4"
        '
        'TXT_VIRTUAL_OUT1
        '
        Me.TXT_VIRTUAL_OUT1.Location = New System.Drawing.Point(65, 14)
        Me.TXT_VIRTUAL_OUT1.Name = "TXT_VIRTUAL_OUT1"
        Me.TXT_VIRTUAL_OUT1.ReadOnly = True
        Me.TXT_VIRTUAL_OUT1.Size = New System.Drawing.Size(73, 20)
        Me.TXT_VIRTUAL_OUT1.TabIndex = 0
        Me.TXT_VIRTUAL_OUT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_VIRTUAL_OUT4
        '
        Me.TXT_VIRTUAL_OUT4.Location = New System.Drawing.Point(65, 75)
        Me.TXT_VIRTUAL_OUT4.Name = "TXT_VIRTUAL_OUT4"
        Me.TXT_VIRTUAL_OUT4.ReadOnly = True
        Me.TXT_VIRTUAL_OUT4.Size = New System.Drawing.Size(73, 20)
        Me.TXT_VIRTUAL_OUT4.TabIndex = 94
        Me.TXT_VIRTUAL_OUT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LB_OUT2
        '
        Me.LB_OUT2.AutoSize = True
        Me.LB_OUT2.Location = New System.Drawing.Point(9, 38)
        Me.LB_OUT2.Name = "LB_OUT2"
        Me.LB_OUT2.Size = New System.Drawing.Size(48, 13)
        Me.LB_OUT2.TabIndex = 93
        Me.LB_OUT2.Text = "Output 2"
        '
        'LB_OUT3
        '
        Me.LB_OUT3.AutoSize = True
        Me.LB_OUT3.Location = New System.Drawing.Point(9, 58)
        Me.LB_OUT3.Name = "LB_OUT3"
        Me.LB_OUT3.Size = New System.Drawing.Size(48, 13)
        Me.LB_OUT3.TabIndex = 91
        Me.LB_OUT3.Text = "Output 3"
        '
        'TXT_VIRTUAL_OUT2
        '
        Me.TXT_VIRTUAL_OUT2.Location = New System.Drawing.Point(65, 34)
        Me.TXT_VIRTUAL_OUT2.Name = "TXT_VIRTUAL_OUT2"
        Me.TXT_VIRTUAL_OUT2.ReadOnly = True
        Me.TXT_VIRTUAL_OUT2.Size = New System.Drawing.Size(73, 20)
        Me.TXT_VIRTUAL_OUT2.TabIndex = 92
        Me.TXT_VIRTUAL_OUT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT_VIRTUAL_OUT3
        '
        Me.TXT_VIRTUAL_OUT3.Location = New System.Drawing.Point(65, 54)
        Me.TXT_VIRTUAL_OUT3.Name = "TXT_VIRTUAL_OUT3"
        Me.TXT_VIRTUAL_OUT3.ReadOnly = True
        Me.TXT_VIRTUAL_OUT3.Size = New System.Drawing.Size(73, 20)
        Me.TXT_VIRTUAL_OUT3.TabIndex = 90
        Me.TXT_VIRTUAL_OUT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pnl_Monitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_OUT_VIRTUAL)
        Me.Controls.Add(Me.GB_IN_MEAS)
        Me.Controls.Add(Me.GB_AlarmStatus1)
        Me.Controls.Add(Me.GB_OUT_FLT)
        Me.Controls.Add(Me.BT_START)
        Me.Name = "Pnl_Monitor"
        Me.Size = New System.Drawing.Size(760, 110)
        Me.GB_OUT_FLT.ResumeLayout(False)
        Me.GB_AlarmStatus1.ResumeLayout(False)
        Me.GB_AlarmStatus1.PerformLayout()
        Me.GB_IN_MEAS.ResumeLayout(False)
        Me.GB_IN_MEAS.PerformLayout()
        Me.GB_OUT_VIRTUAL.ResumeLayout(False)
        Me.GB_OUT_VIRTUAL.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CC_IN1_OOF As CommonDll.CC_Alarm
    Friend WithEvents LB_FTL_BRNOUT As System.Windows.Forms.Label
    Friend WithEvents CC_ALR_A As CommonDll.CC_Alarm
    Friend WithEvents lbl_Alarm1 As System.Windows.Forms.Label
    Private WithEvents TXT_IN1_MEAS As System.Windows.Forms.TextBox
    Private WithEvents GB_OUT_FLT As System.Windows.Forms.GroupBox
    Private WithEvents GB_AlarmStatus1 As System.Windows.Forms.GroupBox
    Public WithEvents BT_START As System.Windows.Forms.Button
    Private WithEvents LB_IN1 As System.Windows.Forms.Label
    Private WithEvents TXT_IN3_MEAS As System.Windows.Forms.TextBox
    Private WithEvents LB_IN3 As System.Windows.Forms.Label
    Private WithEvents LB_IN4 As System.Windows.Forms.Label
    Private WithEvents TXT_IN4_MEAS As System.Windows.Forms.TextBox
    Private WithEvents LB_IN2 As System.Windows.Forms.Label
    Private WithEvents TXT_IN2_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents GB_IN_MEAS As System.Windows.Forms.GroupBox
    Friend WithEvents GB_OUT_VIRTUAL As System.Windows.Forms.GroupBox
    Private WithEvents LB_OUT1 As System.Windows.Forms.Label
    Private WithEvents LB_OUT4 As System.Windows.Forms.Label
    Private WithEvents TXT_VIRTUAL_OUT1 As System.Windows.Forms.TextBox
    Private WithEvents TXT_VIRTUAL_OUT4 As System.Windows.Forms.TextBox
    Private WithEvents LB_OUT2 As System.Windows.Forms.Label
    Private WithEvents LB_OUT3 As System.Windows.Forms.Label
    Private WithEvents TXT_VIRTUAL_OUT2 As System.Windows.Forms.TextBox
    Private WithEvents TXT_VIRTUAL_OUT3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CC_IN4_OOF As CommonDll.CC_Alarm
    Friend WithEvents CC_IN3_OOF As CommonDll.CC_Alarm
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CC_IN2_OOF As CommonDll.CC_Alarm
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
