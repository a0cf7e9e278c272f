<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Monitor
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
        Me.TXT_IN_MEAS_DATA = New System.Windows.Forms.TextBox()
        Me.LB_IN_MEAS_DATA = New System.Windows.Forms.Label()
        Me.BT_START = New System.Windows.Forms.Button()
        Me.GB_OUT_FLT = New System.Windows.Forms.GroupBox()
        Me.CC_SensOutOfRangeB = New CommonDll.CC_Alarm()
        Me.LB_FTL_BRNOUT = New System.Windows.Forms.Label()
        Me.GB_AlarmStatus1 = New System.Windows.Forms.GroupBox()
        Me.CC_ALR_B = New CommonDll.CC_Alarm()
        Me.lbl_Alarm1_2 = New System.Windows.Forms.Label()
        Me.CC_ALR_A = New CommonDll.CC_Alarm()
        Me.lbl_Alarm1 = New System.Windows.Forms.Label()
        Me.LB_VIRTUAL_OUTPUT = New System.Windows.Forms.Label()
        Me.TXT_VIRTUAL_OUTPUT = New System.Windows.Forms.TextBox()
        Me.GB_OUT_FLT.SuspendLayout()
        Me.GB_AlarmStatus1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TXT_IN_MEAS_DATA
        '
        Me.TXT_IN_MEAS_DATA.Location = New System.Drawing.Point(192, 25)
        Me.TXT_IN_MEAS_DATA.Name = "TXT_IN_MEAS_DATA"
        Me.TXT_IN_MEAS_DATA.ReadOnly = True
        Me.TXT_IN_MEAS_DATA.Size = New System.Drawing.Size(73, 20)
        Me.TXT_IN_MEAS_DATA.TabIndex = 0
        Me.TXT_IN_MEAS_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LB_IN_MEAS_DATA
        '
        Me.LB_IN_MEAS_DATA.AutoSize = True
        Me.LB_IN_MEAS_DATA.Location = New System.Drawing.Point(80, 29)
        Me.LB_IN_MEAS_DATA.Name = "LB_IN_MEAS_DATA"
        Me.LB_IN_MEAS_DATA.Size = New System.Drawing.Size(83, 13)
        Me.LB_IN_MEAS_DATA.TabIndex = 1
        Me.LB_IN_MEAS_DATA.Text = "Measured value"
        '
        'BT_START
        '
        Me.BT_START.BackColor = System.Drawing.Color.Transparent
        Me.BT_START.Location = New System.Drawing.Point(315, 20)
        Me.BT_START.Name = "BT_START"
        Me.BT_START.Size = New System.Drawing.Size(70, 70)
        Me.BT_START.TabIndex = 43
        Me.BT_START.Text = "Start"
        Me.BT_START.UseVisualStyleBackColor = False
        '
        'GB_OUT_FLT
        '
        Me.GB_OUT_FLT.Controls.Add(Me.CC_SensOutOfRangeB)
        Me.GB_OUT_FLT.Controls.Add(Me.LB_FTL_BRNOUT)
        Me.GB_OUT_FLT.Location = New System.Drawing.Point(408, 25)
        Me.GB_OUT_FLT.Name = "GB_OUT_FLT"
        Me.GB_OUT_FLT.Size = New System.Drawing.Size(105, 50)
        Me.GB_OUT_FLT.TabIndex = 44
        Me.GB_OUT_FLT.TabStop = False
        Me.GB_OUT_FLT.Text = "Output fault"
        '
        'CC_SensOutOfRangeB
        '
        Me.CC_SensOutOfRangeB._BoxColorIndex = 0
        Me.CC_SensOutOfRangeB._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Red}
        Me.CC_SensOutOfRangeB._ColorVisible = True
        Me.CC_SensOutOfRangeB.Location = New System.Drawing.Point(7, 20)
        Me.CC_SensOutOfRangeB.Name = "CC_SensOutOfRangeB"
        Me.CC_SensOutOfRangeB.Size = New System.Drawing.Size(10, 20)
        Me.CC_SensOutOfRangeB.TabIndex = 29
        '
        'LB_FTL_BRNOUT
        '
        Me.LB_FTL_BRNOUT.Location = New System.Drawing.Point(22, 20)
        Me.LB_FTL_BRNOUT.Name = "LB_FTL_BRNOUT"
        Me.LB_FTL_BRNOUT.Size = New System.Drawing.Size(75, 20)
        Me.LB_FTL_BRNOUT.TabIndex = 25
        Me.LB_FTL_BRNOUT.Text = "Out of range"
        Me.LB_FTL_BRNOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB_AlarmStatus1
        '
        Me.GB_AlarmStatus1.Controls.Add(Me.CC_ALR_B)
        Me.GB_AlarmStatus1.Controls.Add(Me.lbl_Alarm1_2)
        Me.GB_AlarmStatus1.Controls.Add(Me.CC_ALR_A)
        Me.GB_AlarmStatus1.Controls.Add(Me.lbl_Alarm1)
        Me.GB_AlarmStatus1.Location = New System.Drawing.Point(536, 25)
        Me.GB_AlarmStatus1.Name = "GB_AlarmStatus1"
        Me.GB_AlarmStatus1.Size = New System.Drawing.Size(150, 50)
        Me.GB_AlarmStatus1.TabIndex = 86
        Me.GB_AlarmStatus1.TabStop = False
        Me.GB_AlarmStatus1.Text = "Alarm Status"
        '
        'CC_ALR_B
        '
        Me.CC_ALR_B._BoxColorIndex = 0
        Me.CC_ALR_B._BoxColors = New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Red}
        Me.CC_ALR_B._ColorVisible = True
        Me.CC_ALR_B.Location = New System.Drawing.Point(79, 20)
        Me.CC_ALR_B.Name = "CC_ALR_B"
        Me.CC_ALR_B.Size = New System.Drawing.Size(10, 20)
        Me.CC_ALR_B.TabIndex = 86
        '
        'lbl_Alarm1_2
        '
        Me.lbl_Alarm1_2.AutoSize = True
        Me.lbl_Alarm1_2.Location = New System.Drawing.Point(99, 25)
        Me.lbl_Alarm1_2.Name = "lbl_Alarm1_2"
        Me.lbl_Alarm1_2.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Alarm1_2.TabIndex = 85
        Me.lbl_Alarm1_2.Text = "Alarm B"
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
        Me.lbl_Alarm1.Location = New System.Drawing.Point(26, 25)
        Me.lbl_Alarm1.Name = "lbl_Alarm1"
        Me.lbl_Alarm1.Size = New System.Drawing.Size(43, 13)
        Me.lbl_Alarm1.TabIndex = 84
        Me.lbl_Alarm1.Text = "Alarm A"
        '
        'LB_VIRTUAL_OUTPUT
        '
        Me.LB_VIRTUAL_OUTPUT.AutoSize = True
        Me.LB_VIRTUAL_OUTPUT.Location = New System.Drawing.Point(80, 64)
        Me.LB_VIRTUAL_OUTPUT.Name = "LB_VIRTUAL_OUTPUT"
        Me.LB_VIRTUAL_OUTPUT.Size = New System.Drawing.Size(91, 13)
        Me.LB_VIRTUAL_OUTPUT.TabIndex = 88
        Me.LB_VIRTUAL_OUTPUT.Text = "Virtual output [µA]"
        '
        'TXT_VIRTUAL_OUTPUT
        '
        Me.TXT_VIRTUAL_OUTPUT.Location = New System.Drawing.Point(192, 60)
        Me.TXT_VIRTUAL_OUTPUT.Name = "TXT_VIRTUAL_OUTPUT"
        Me.TXT_VIRTUAL_OUTPUT.ReadOnly = True
        Me.TXT_VIRTUAL_OUTPUT.Size = New System.Drawing.Size(73, 20)
        Me.TXT_VIRTUAL_OUTPUT.TabIndex = 87
        Me.TXT_VIRTUAL_OUTPUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pnl_Monitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LB_VIRTUAL_OUTPUT)
        Me.Controls.Add(Me.TXT_VIRTUAL_OUTPUT)
        Me.Controls.Add(Me.GB_AlarmStatus1)
        Me.Controls.Add(Me.GB_OUT_FLT)
        Me.Controls.Add(Me.BT_START)
        Me.Controls.Add(Me.LB_IN_MEAS_DATA)
        Me.Controls.Add(Me.TXT_IN_MEAS_DATA)
        Me.Name = "Pnl_Monitor"
        Me.Size = New System.Drawing.Size(772, 110)
        Me.GB_OUT_FLT.ResumeLayout(False)
        Me.GB_AlarmStatus1.ResumeLayout(False)
        Me.GB_AlarmStatus1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TXT_IN_MEAS_DATA As System.Windows.Forms.TextBox

    Friend WithEvents CC_SensOutOfRangeB As CommonDll.CC_Alarm
    Friend WithEvents LB_FTL_BRNOUT As System.Windows.Forms.Label
    Private WithEvents GB_OUT_FLT As System.Windows.Forms.GroupBox
    Private WithEvents GB_AlarmStatus1 As System.Windows.Forms.GroupBox
    Friend WithEvents CC_ALR_B As CommonDll.CC_Alarm
    Friend WithEvents CC_ALR_A As CommonDll.CC_Alarm
    Friend WithEvents lbl_Alarm1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Alarm1 As System.Windows.Forms.Label
    Private WithEvents LB_VIRTUAL_OUTPUT As System.Windows.Forms.Label
    Private WithEvents TXT_VIRTUAL_OUTPUT As System.Windows.Forms.TextBox
    Public WithEvents BT_START As System.Windows.Forms.Button
    Public WithEvents LB_IN_MEAS_DATA As System.Windows.Forms.Label

End Class
