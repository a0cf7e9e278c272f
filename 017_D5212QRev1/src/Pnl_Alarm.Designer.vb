Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Alarm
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
        Me.components = New System.ComponentModel.Container()
        Me.GB_Alarm = New System.Windows.Forms.GroupBox()
        Me.LB_Input_B_selector = New System.Windows.Forms.Label()
        Me.CB_Input_B_selector = New System.Windows.Forms.ComboBox()
        Me.LB_Operations = New System.Windows.Forms.Label()
        Me.CB_OperationsSelector = New System.Windows.Forms.ComboBox()
        Me.LB_Input_A_selector = New System.Windows.Forms.Label()
        Me.CB_Input_selector = New System.Windows.Forms.ComboBox()
        Me.CBox_AlrLock = New System.Windows.Forms.CheckBox()
        Me.LB_AlrLock = New System.Windows.Forms.Label()
        Me.CBOX_OutOfRange = New System.Windows.Forms.CheckBox()
        Me.LB_Faults = New System.Windows.Forms.Label()
        Me.LB_InCaseOfFault = New System.Windows.Forms.Label()
        Me.TXT_DelayON = New System.Windows.Forms.TextBox()
        Me.TXT_DelayOFF = New System.Windows.Forms.TextBox()
        Me.LB_DelayON = New System.Windows.Forms.Label()
        Me.LB_DelayOFF = New System.Windows.Forms.Label()
        Me.LB_HighHysteresis = New System.Windows.Forms.Label()
        Me.LB_HighThreshold = New System.Windows.Forms.Label()
        Me.TXT_HighHysteresis = New System.Windows.Forms.TextBox()
        Me.TXT_HighThreshold = New System.Windows.Forms.TextBox()
        Me.LB_LowHysteresis = New System.Windows.Forms.Label()
        Me.LB_LowThreshold = New System.Windows.Forms.Label()
        Me.TXT_LowHysteresis = New System.Windows.Forms.TextBox()
        Me.TXT_LowThreshold = New System.Windows.Forms.TextBox()
        Me.LB_Condition = New System.Windows.Forms.Label()
        Me.LB_Type = New System.Windows.Forms.Label()
        Me.CB_Condition = New System.Windows.Forms.ComboBox()
        Me.CB_InCaseOfFault = New System.Windows.Forms.ComboBox()
        Me.CB_Type = New System.Windows.Forms.ComboBox()
        Me.Alr_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Alarm.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Alarm
        '
        Me.GB_Alarm.Controls.Add(Me.LB_Input_B_selector)
        Me.GB_Alarm.Controls.Add(Me.CB_Input_B_selector)
        Me.GB_Alarm.Controls.Add(Me.LB_Operations)
        Me.GB_Alarm.Controls.Add(Me.CB_OperationsSelector)
        Me.GB_Alarm.Controls.Add(Me.LB_Input_A_selector)
        Me.GB_Alarm.Controls.Add(Me.CB_Input_selector)
        Me.GB_Alarm.Controls.Add(Me.CBox_AlrLock)
        Me.GB_Alarm.Controls.Add(Me.LB_AlrLock)
        Me.GB_Alarm.Controls.Add(Me.CBOX_OutOfRange)
        Me.GB_Alarm.Controls.Add(Me.LB_Faults)
        Me.GB_Alarm.Controls.Add(Me.LB_InCaseOfFault)
        Me.GB_Alarm.Controls.Add(Me.TXT_DelayON)
        Me.GB_Alarm.Controls.Add(Me.TXT_DelayOFF)
        Me.GB_Alarm.Controls.Add(Me.LB_DelayON)
        Me.GB_Alarm.Controls.Add(Me.LB_DelayOFF)
        Me.GB_Alarm.Controls.Add(Me.LB_HighHysteresis)
        Me.GB_Alarm.Controls.Add(Me.LB_HighThreshold)
        Me.GB_Alarm.Controls.Add(Me.TXT_HighHysteresis)
        Me.GB_Alarm.Controls.Add(Me.TXT_HighThreshold)
        Me.GB_Alarm.Controls.Add(Me.LB_LowHysteresis)
        Me.GB_Alarm.Controls.Add(Me.LB_LowThreshold)
        Me.GB_Alarm.Controls.Add(Me.TXT_LowHysteresis)
        Me.GB_Alarm.Controls.Add(Me.TXT_LowThreshold)
        Me.GB_Alarm.Controls.Add(Me.LB_Condition)
        Me.GB_Alarm.Controls.Add(Me.LB_Type)
        Me.GB_Alarm.Controls.Add(Me.CB_Condition)
        Me.GB_Alarm.Controls.Add(Me.CB_InCaseOfFault)
        Me.GB_Alarm.Controls.Add(Me.CB_Type)
        Me.GB_Alarm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Alarm.Location = New System.Drawing.Point(0, 0)
        Me.GB_Alarm.Name = "GB_Alarm"
        Me.GB_Alarm.Size = New System.Drawing.Size(315, 410)
        Me.GB_Alarm.TabIndex = 128
        Me.GB_Alarm.TabStop = False
        Me.GB_Alarm.Text = "Alarm "
        '
        'LB_Input_B_selector
        '
        Me.LB_Input_B_selector.AutoSize = True
        Me.LB_Input_B_selector.Location = New System.Drawing.Point(20, 130)
        Me.LB_Input_B_selector.Name = "LB_Input_B_selector"
        Me.LB_Input_B_selector.Size = New System.Drawing.Size(81, 13)
        Me.LB_Input_B_selector.TabIndex = 144
        Me.LB_Input_B_selector.Text = "Input B selector"
        Me.LB_Input_B_selector.Visible = False
        '
        'CB_Input_B_selector
        '
        Me.CB_Input_B_selector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Input_B_selector.FormattingEnabled = True
        Me.CB_Input_B_selector.Items.AddRange(New Object() {"Input 1", "Input 2", "Input 3", "Input 4"})
        Me.CB_Input_B_selector.Location = New System.Drawing.Point(180, 130)
        Me.CB_Input_B_selector.Name = "CB_Input_B_selector"
        Me.CB_Input_B_selector.Size = New System.Drawing.Size(121, 21)
        Me.CB_Input_B_selector.TabIndex = 145
        Me.CB_Input_B_selector.Visible = False
        '
        'LB_Operations
        '
        Me.LB_Operations.AutoSize = True
        Me.LB_Operations.Location = New System.Drawing.Point(20, 105)
        Me.LB_Operations.Name = "LB_Operations"
        Me.LB_Operations.Size = New System.Drawing.Size(98, 13)
        Me.LB_Operations.TabIndex = 142
        Me.LB_Operations.Text = "Operations selector"
        '
        'CB_OperationsSelector
        '
        Me.CB_OperationsSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OperationsSelector.FormattingEnabled = True
        Me.CB_OperationsSelector.Items.AddRange(New Object() {"None", "Sum", "Subtraction", "Maximum", "Minimum"})
        Me.CB_OperationsSelector.Location = New System.Drawing.Point(180, 105)
        Me.CB_OperationsSelector.Name = "CB_OperationsSelector"
        Me.CB_OperationsSelector.Size = New System.Drawing.Size(121, 21)
        Me.CB_OperationsSelector.TabIndex = 143
        '
        'LB_Input_A_selector
        '
        Me.LB_Input_A_selector.AutoSize = True
        Me.LB_Input_A_selector.Location = New System.Drawing.Point(20, 80)
        Me.LB_Input_A_selector.Name = "LB_Input_A_selector"
        Me.LB_Input_A_selector.Size = New System.Drawing.Size(71, 13)
        Me.LB_Input_A_selector.TabIndex = 140
        Me.LB_Input_A_selector.Text = "Input selector"
        '
        'CB_Input_selector
        '
        Me.CB_Input_selector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Input_selector.FormattingEnabled = True
        Me.CB_Input_selector.Items.AddRange(New Object() {"Input 1", "Input 2", "Input 3", "Input 4"})
        Me.CB_Input_selector.Location = New System.Drawing.Point(180, 80)
        Me.CB_Input_selector.Name = "CB_Input_selector"
        Me.CB_Input_selector.Size = New System.Drawing.Size(121, 21)
        Me.CB_Input_selector.TabIndex = 141
        '
        'CBox_AlrLock
        '
        Me.CBox_AlrLock.AutoSize = True
        Me.CBox_AlrLock.Location = New System.Drawing.Point(180, 55)
        Me.CBox_AlrLock.Name = "CBox_AlrLock"
        Me.CBox_AlrLock.Size = New System.Drawing.Size(15, 14)
        Me.CBox_AlrLock.TabIndex = 139
        Me.CBox_AlrLock.UseVisualStyleBackColor = True
        '
        'LB_AlrLock
        '
        Me.LB_AlrLock.AutoSize = True
        Me.LB_AlrLock.Location = New System.Drawing.Point(20, 55)
        Me.LB_AlrLock.Name = "LB_AlrLock"
        Me.LB_AlrLock.Size = New System.Drawing.Size(59, 13)
        Me.LB_AlrLock.TabIndex = 138
        Me.LB_AlrLock.Text = "Alarm lock:"
        '
        'CBOX_OutOfRange
        '
        Me.CBOX_OutOfRange.AutoSize = True
        Me.CBOX_OutOfRange.Location = New System.Drawing.Point(180, 338)
        Me.CBOX_OutOfRange.Name = "CBOX_OutOfRange"
        Me.CBOX_OutOfRange.Size = New System.Drawing.Size(85, 17)
        Me.CBOX_OutOfRange.TabIndex = 135
        Me.CBOX_OutOfRange.Text = "Out of range"
        Me.CBOX_OutOfRange.UseVisualStyleBackColor = True
        '
        'LB_Faults
        '
        Me.LB_Faults.AutoSize = True
        Me.LB_Faults.Location = New System.Drawing.Point(20, 340)
        Me.LB_Faults.Name = "LB_Faults"
        Me.LB_Faults.Size = New System.Drawing.Size(36, 13)
        Me.LB_Faults.TabIndex = 132
        Me.LB_Faults.Text = "Fault :"
        '
        'LB_InCaseOfFault
        '
        Me.LB_InCaseOfFault.AutoSize = True
        Me.LB_InCaseOfFault.Location = New System.Drawing.Point(20, 365)
        Me.LB_InCaseOfFault.Name = "LB_InCaseOfFault"
        Me.LB_InCaseOfFault.Size = New System.Drawing.Size(77, 13)
        Me.LB_InCaseOfFault.TabIndex = 131
        Me.LB_InCaseOfFault.Text = "In case of fault"
        '
        'TXT_DelayON
        '
        Me.TXT_DelayON.Location = New System.Drawing.Point(180, 286)
        Me.TXT_DelayON.MaxLength = 4
        Me.TXT_DelayON.Name = "TXT_DelayON"
        Me.TXT_DelayON.Size = New System.Drawing.Size(48, 20)
        Me.TXT_DelayON.TabIndex = 46
        Me.TXT_DelayON.Text = "0"
        '
        'TXT_DelayOFF
        '
        Me.TXT_DelayOFF.Location = New System.Drawing.Point(180, 312)
        Me.TXT_DelayOFF.MaxLength = 4
        Me.TXT_DelayOFF.Name = "TXT_DelayOFF"
        Me.TXT_DelayOFF.Size = New System.Drawing.Size(48, 20)
        Me.TXT_DelayOFF.TabIndex = 47
        Me.TXT_DelayOFF.Text = "0"
        '
        'LB_DelayON
        '
        Me.LB_DelayON.Location = New System.Drawing.Point(20, 286)
        Me.LB_DelayON.Name = "LB_DelayON"
        Me.LB_DelayON.Size = New System.Drawing.Size(65, 13)
        Me.LB_DelayON.TabIndex = 15
        Me.LB_DelayON.Text = "On delay [s]"
        '
        'LB_DelayOFF
        '
        Me.LB_DelayOFF.Location = New System.Drawing.Point(20, 311)
        Me.LB_DelayOFF.Name = "LB_DelayOFF"
        Me.LB_DelayOFF.Size = New System.Drawing.Size(65, 13)
        Me.LB_DelayOFF.TabIndex = 13
        Me.LB_DelayOFF.Text = "Off delay [s]"
        '
        'LB_HighHysteresis
        '
        Me.LB_HighHysteresis.Location = New System.Drawing.Point(20, 261)
        Me.LB_HighHysteresis.Name = "LB_HighHysteresis"
        Me.LB_HighHysteresis.Size = New System.Drawing.Size(105, 13)
        Me.LB_HighHysteresis.TabIndex = 11
        Me.LB_HighHysteresis.Text = "High hysteresis"
        '
        'LB_HighThreshold
        '
        Me.LB_HighThreshold.Location = New System.Drawing.Point(20, 236)
        Me.LB_HighThreshold.Name = "LB_HighThreshold"
        Me.LB_HighThreshold.Size = New System.Drawing.Size(94, 13)
        Me.LB_HighThreshold.TabIndex = 9
        Me.LB_HighThreshold.Text = "High set"
        '
        'TXT_HighHysteresis
        '
        Me.TXT_HighHysteresis.Location = New System.Drawing.Point(180, 260)
        Me.TXT_HighHysteresis.MaxLength = 6
        Me.TXT_HighHysteresis.Name = "TXT_HighHysteresis"
        Me.TXT_HighHysteresis.Size = New System.Drawing.Size(48, 20)
        Me.TXT_HighHysteresis.TabIndex = 45
        Me.TXT_HighHysteresis.Text = "0.0"
        '
        'TXT_HighThreshold
        '
        Me.TXT_HighThreshold.Location = New System.Drawing.Point(180, 234)
        Me.TXT_HighThreshold.MaxLength = 6
        Me.TXT_HighThreshold.Name = "TXT_HighThreshold"
        Me.TXT_HighThreshold.Size = New System.Drawing.Size(48, 20)
        Me.TXT_HighThreshold.TabIndex = 44
        Me.TXT_HighThreshold.Text = "0.0"
        '
        'LB_LowHysteresis
        '
        Me.LB_LowHysteresis.Location = New System.Drawing.Point(20, 211)
        Me.LB_LowHysteresis.Name = "LB_LowHysteresis"
        Me.LB_LowHysteresis.Size = New System.Drawing.Size(105, 13)
        Me.LB_LowHysteresis.TabIndex = 7
        Me.LB_LowHysteresis.Text = "Low hysteresis"
        '
        'LB_LowThreshold
        '
        Me.LB_LowThreshold.Location = New System.Drawing.Point(20, 186)
        Me.LB_LowThreshold.Name = "LB_LowThreshold"
        Me.LB_LowThreshold.Size = New System.Drawing.Size(105, 13)
        Me.LB_LowThreshold.TabIndex = 4
        Me.LB_LowThreshold.Text = "Low set"
        '
        'TXT_LowHysteresis
        '
        Me.TXT_LowHysteresis.Location = New System.Drawing.Point(180, 208)
        Me.TXT_LowHysteresis.MaxLength = 6
        Me.TXT_LowHysteresis.Name = "TXT_LowHysteresis"
        Me.TXT_LowHysteresis.Size = New System.Drawing.Size(48, 20)
        Me.TXT_LowHysteresis.TabIndex = 43
        Me.TXT_LowHysteresis.Text = "0.0"
        '
        'TXT_LowThreshold
        '
        Me.TXT_LowThreshold.Location = New System.Drawing.Point(180, 182)
        Me.TXT_LowThreshold.MaxLength = 6
        Me.TXT_LowThreshold.Name = "TXT_LowThreshold"
        Me.TXT_LowThreshold.Size = New System.Drawing.Size(48, 20)
        Me.TXT_LowThreshold.TabIndex = 42
        Me.TXT_LowThreshold.Text = "0.0"
        '
        'LB_Condition
        '
        Me.LB_Condition.AutoSize = True
        Me.LB_Condition.Location = New System.Drawing.Point(20, 155)
        Me.LB_Condition.Name = "LB_Condition"
        Me.LB_Condition.Size = New System.Drawing.Size(122, 13)
        Me.LB_Condition.TabIndex = 5
        Me.LB_Condition.Text = "Contact position in alarm"
        '
        'LB_Type
        '
        Me.LB_Type.AutoSize = True
        Me.LB_Type.Location = New System.Drawing.Point(20, 30)
        Me.LB_Type.Name = "LB_Type"
        Me.LB_Type.Size = New System.Drawing.Size(31, 13)
        Me.LB_Type.TabIndex = 3
        Me.LB_Type.Text = "Type"
        '
        'CB_Condition
        '
        Me.CB_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Condition.FormattingEnabled = True
        Me.CB_Condition.Items.AddRange(New Object() {"Open", "Closed"})
        Me.CB_Condition.Location = New System.Drawing.Point(180, 155)
        Me.CB_Condition.Name = "CB_Condition"
        Me.CB_Condition.Size = New System.Drawing.Size(121, 21)
        Me.CB_Condition.TabIndex = 41
        '
        'CB_InCaseOfFault
        '
        Me.CB_InCaseOfFault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_InCaseOfFault.FormattingEnabled = True
        Me.CB_InCaseOfFault.Items.AddRange(New Object() {"Ignore", "Lock status", "Alarm active", "Alarm inactive"})
        Me.CB_InCaseOfFault.Location = New System.Drawing.Point(180, 360)
        Me.CB_InCaseOfFault.Name = "CB_InCaseOfFault"
        Me.CB_InCaseOfFault.Size = New System.Drawing.Size(120, 21)
        Me.CB_InCaseOfFault.TabIndex = 48
        '
        'CB_Type
        '
        Me.CB_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Type.FormattingEnabled = True
        Me.CB_Type.Items.AddRange(New Object() {"None", "Low", "High", "Window", "Fault Repeater"})
        Me.CB_Type.Location = New System.Drawing.Point(180, 30)
        Me.CB_Type.Name = "CB_Type"
        Me.CB_Type.Size = New System.Drawing.Size(121, 21)
        Me.CB_Type.TabIndex = 39
        '
        'Alr_ToolTip
        '
        Me.Alr_ToolTip.AutoPopDelay = 5000
        Me.Alr_ToolTip.InitialDelay = 500
        Me.Alr_ToolTip.IsBalloon = True
        Me.Alr_ToolTip.ReshowDelay = 50
        Me.Alr_ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Alr_ToolTip.ToolTipTitle = "Allowed Values"
        '
        'Pnl_Alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Alarm)
        Me.Name = "Pnl_Alarm"
        Me.Size = New System.Drawing.Size(315, 410)
        Me.GB_Alarm.ResumeLayout(False)
        Me.GB_Alarm.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Alarm As System.Windows.Forms.GroupBox
    Private WithEvents LB_Faults As System.Windows.Forms.Label
    Private WithEvents LB_InCaseOfFault As System.Windows.Forms.Label
    Private WithEvents TXT_DelayON As System.Windows.Forms.TextBox
    Private WithEvents TXT_DelayOFF As System.Windows.Forms.TextBox
    Private WithEvents LB_DelayON As System.Windows.Forms.Label
    Private WithEvents LB_DelayOFF As System.Windows.Forms.Label
    Private WithEvents LB_HighHysteresis As System.Windows.Forms.Label
    Private WithEvents LB_HighThreshold As System.Windows.Forms.Label
    Private WithEvents TXT_HighHysteresis As System.Windows.Forms.TextBox
    Private WithEvents TXT_HighThreshold As System.Windows.Forms.TextBox
    Private WithEvents LB_LowHysteresis As System.Windows.Forms.Label
    Private WithEvents LB_LowThreshold As System.Windows.Forms.Label
    Private WithEvents TXT_LowHysteresis As System.Windows.Forms.TextBox
    Private WithEvents TXT_LowThreshold As System.Windows.Forms.TextBox
    Private WithEvents LB_Condition As System.Windows.Forms.Label
    Private WithEvents LB_Type As System.Windows.Forms.Label
    Private WithEvents CB_Condition As System.Windows.Forms.ComboBox
    Private WithEvents CB_InCaseOfFault As System.Windows.Forms.ComboBox
    Private WithEvents CB_Type As System.Windows.Forms.ComboBox
    Private WithEvents CBOX_OutOfRange As System.Windows.Forms.CheckBox
    Friend WithEvents Alr_ToolTip As System.Windows.Forms.ToolTip
    Private WithEvents CBox_AlrLock As System.Windows.Forms.CheckBox
    Private WithEvents LB_AlrLock As System.Windows.Forms.Label
    Private WithEvents LB_Input_A_selector As System.Windows.Forms.Label
    Private WithEvents CB_Input_selector As System.Windows.Forms.ComboBox
    Private WithEvents LB_Operations As System.Windows.Forms.Label
    Private WithEvents CB_OperationsSelector As System.Windows.Forms.ComboBox
    Private WithEvents LB_Input_B_selector As System.Windows.Forms.Label
    Private WithEvents CB_Input_B_selector As System.Windows.Forms.ComboBox

End Class
