<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_D5060S_Rev0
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
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Configuration = New System.Windows.Forms.TabPage()
        Me.Tab_Monitor = New System.Windows.Forms.TabPage()
        Me.BT_TM_D5060S = New System.Windows.Forms.Button()
        Me.Tab_Data_Logger = New System.Windows.Forms.TabPage()
        Me.Tab_Calibration = New System.Windows.Forms.TabPage()
        Me.TM_D5060S = New System.Windows.Forms.Timer(Me.components)
        Me.PnL_TAG = New D5060S_Rev0.PNL_TAG()
        Me.PnL_Alarm1 = New D5060S_Rev0.Pnl_Alarm()
        Me.PnL_Output1 = New D5060S_Rev0.PNL_Output()
        Me.PnL_Input1 = New D5060S_Rev0.PNL_Input()
        Me.PNL_Monitor = New D5060S_Rev0.PNL_Monitor()
        Me.Pnl_Logger = New D5060S_Rev0.Pnl_Logger()
        Me.PnL_InOutCalib = New D5060S_Rev0.PNL_InOutCalib()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Configuration.SuspendLayout()
        Me.Tab_Monitor.SuspendLayout()
        Me.Tab_Data_Logger.SuspendLayout()
        Me.Tab_Calibration.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Configuration)
        Me.TabControl1.Controls.Add(Me.Tab_Monitor)
        Me.TabControl1.Controls.Add(Me.Tab_Data_Logger)
        Me.TabControl1.Controls.Add(Me.Tab_Calibration)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.TabIndex = 0
        '
        'Tab_Configuration
        '
        Me.Tab_Configuration.Controls.Add(Me.PnL_TAG)
        Me.Tab_Configuration.Controls.Add(Me.PnL_Alarm1)
        Me.Tab_Configuration.Controls.Add(Me.PnL_Output1)
        Me.Tab_Configuration.Controls.Add(Me.PnL_Input1)
        Me.Tab_Configuration.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Configuration.Name = "Tab_Configuration"
        Me.Tab_Configuration.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Configuration.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Configuration.TabIndex = 0
        Me.Tab_Configuration.Text = "Configuration"
        '
        'Tab_Monitor
        '
        Me.Tab_Monitor.Controls.Add(Me.BT_TM_D5060S)
        Me.Tab_Monitor.Controls.Add(Me.PNL_Monitor)
        Me.Tab_Monitor.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Monitor.Name = "Tab_Monitor"
        Me.Tab_Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Monitor.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Monitor.TabIndex = 1
        Me.Tab_Monitor.Text = "Monitor"
        Me.Tab_Monitor.UseVisualStyleBackColor = True
        '
        'BT_TM_D5060S
        '
        Me.BT_TM_D5060S.BackColor = System.Drawing.Color.Transparent
        Me.BT_TM_D5060S.Location = New System.Drawing.Point(318, 427)
        Me.BT_TM_D5060S.Name = "BT_TM_D5060S"
        Me.BT_TM_D5060S.Size = New System.Drawing.Size(141, 23)
        Me.BT_TM_D5060S.TabIndex = 45
        Me.BT_TM_D5060S.Text = "Start"
        Me.BT_TM_D5060S.UseVisualStyleBackColor = False
        '
        'Tab_Data_Logger
        '
        Me.Tab_Data_Logger.Controls.Add(Me.Pnl_Logger)
        Me.Tab_Data_Logger.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Data_Logger.Name = "Tab_Data_Logger"
        Me.Tab_Data_Logger.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Data_Logger.TabIndex = 2
        Me.Tab_Data_Logger.Text = "Data Logger"
        Me.Tab_Data_Logger.UseVisualStyleBackColor = True
        '
        'Tab_Calibration
        '
        Me.Tab_Calibration.Controls.Add(Me.PnL_InOutCalib)
        Me.Tab_Calibration.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Calibration.Name = "Tab_Calibration"
        Me.Tab_Calibration.Size = New System.Drawing.Size(777, 484)
        Me.Tab_Calibration.TabIndex = 3
        Me.Tab_Calibration.Text = "Input and output calibrations"
        Me.Tab_Calibration.UseVisualStyleBackColor = True
        '
        'TM_D5060S
        '
        Me.TM_D5060S.Interval = 500
        '
        'PnL_TAG
        '
        Me.PnL_TAG._Parent = Nothing
        Me.PnL_TAG._Text = "D5060S"
        Me.PnL_TAG.Location = New System.Drawing.Point(57, 393)
        Me.PnL_TAG.MaximumSize = New System.Drawing.Size(315, 50)
        Me.PnL_TAG.MinimumSize = New System.Drawing.Size(30, 50)
        Me.PnL_TAG.Name = "PnL_TAG"
        Me.PnL_TAG.Size = New System.Drawing.Size(295, 50)
        Me.PnL_TAG.TabIndex = 3
        '
        'PnL_Alarm1
        '
        Me.PnL_Alarm1._AlarmContactPosition = D5060S_Rev0.Pnl_Alarm.AlarmContact.Open
        Me.PnL_Alarm1._AlarmFault = D5060S_Rev0.Pnl_Alarm.AlarmFault.Ignore
        Me.PnL_Alarm1._AlarmId = "AlarmId"
        Me.PnL_Alarm1._AlarmType = D5060S_Rev0.Pnl_Alarm.AlarmType.None
        Me.PnL_Alarm1._DelayOff = "0.0"
        Me.PnL_Alarm1._DelayOn = "0.0"
        Me.PnL_Alarm1._HighHyst = "0.0"
        Me.PnL_Alarm1._HighThr = "0.0"
        Me.PnL_Alarm1._LowHyst = "0.0"
        Me.PnL_Alarm1._LowThr = "0.0"
        Me.PnL_Alarm1._Parent = Nothing
        Me.PnL_Alarm1._UnitOfMeasure = "Unit"
        Me.PnL_Alarm1.Location = New System.Drawing.Point(369, 35)
        Me.PnL_Alarm1.MaximumSize = New System.Drawing.Size(360, 360)
        Me.PnL_Alarm1.MinimumSize = New System.Drawing.Size(360, 360)
        Me.PnL_Alarm1.Name = "PnL_Alarm1"
        Me.PnL_Alarm1.Size = New System.Drawing.Size(360, 360)
        Me.PnL_Alarm1.TabIndex = 2
        '
        'PnL_Output1
        '
        Me.PnL_Output1._DFactor = "0"
        Me.PnL_Output1._InputDownScale = "0"
        Me.PnL_Output1._InputUpScale = "0"
        Me.PnL_Output1._OutDivider = CType(0, UShort)
        Me.PnL_Output1._OutputDownScale = "4000.0"
        Me.PnL_Output1._OutputFaultValue = "22000.0"
        Me.PnL_Output1._OutputOverRange = "20800.0"
        Me.PnL_Output1._OutputUnderRange = "3600.0"
        Me.PnL_Output1._OutputUpScale = "20000.0"
        Me.PnL_Output1._OutType = CType(0, UShort)
        Me.PnL_Output1._Parent = Nothing
        Me.PnL_Output1._UnitOfMeasure = Nothing
        Me.PnL_Output1.Location = New System.Drawing.Point(48, 157)
        Me.PnL_Output1.MaximumSize = New System.Drawing.Size(315, 230)
        Me.PnL_Output1.MinimumSize = New System.Drawing.Size(315, 230)
        Me.PnL_Output1.Name = "PnL_Output1"
        Me.PnL_Output1.Size = New System.Drawing.Size(315, 230)
        Me.PnL_Output1.TabIndex = 1
        '
        'PnL_Input1
        '
        Me.PnL_Input1._InFltEnable = CType(0, UShort)
        Me.PnL_Input1._InFreqRange = CType(0, UShort)
        Me.PnL_Input1._Parent = Nothing
        Me.PnL_Input1.Location = New System.Drawing.Point(48, 41)
        Me.PnL_Input1.MaximumSize = New System.Drawing.Size(315, 110)
        Me.PnL_Input1.MinimumSize = New System.Drawing.Size(315, 110)
        Me.PnL_Input1.Name = "PnL_Input1"
        Me.PnL_Input1.Size = New System.Drawing.Size(315, 110)
        Me.PnL_Input1.TabIndex = 0
        '
        'PNL_Monitor
        '
        Me.PNL_Monitor.Location = New System.Drawing.Point(208, 62)
        Me.PNL_Monitor.MaximumSize = New System.Drawing.Size(360, 360)
        Me.PNL_Monitor.MinimumSize = New System.Drawing.Size(360, 360)
        Me.PNL_Monitor.Name = "PNL_Monitor"
        Me.PNL_Monitor.Size = New System.Drawing.Size(360, 360)
        Me.PNL_Monitor.TabIndex = 0
        '
        'Pnl_Logger
        '
        Me.Pnl_Logger._Parent = Nothing
        Me.Pnl_Logger._UnitOfMeasure = Nothing
        Me.Pnl_Logger.Location = New System.Drawing.Point(7, 12)
        Me.Pnl_Logger.MaximumSize = New System.Drawing.Size(1700, 1460)
        Me.Pnl_Logger.MinimumSize = New System.Drawing.Size(700, 460)
        Me.Pnl_Logger.Name = "Pnl_Logger"
        Me.Pnl_Logger.Size = New System.Drawing.Size(767, 460)
        Me.Pnl_Logger.TabIndex = 0
        '
        'PnL_InOutCalib
        '
        Me.PnL_InOutCalib.Location = New System.Drawing.Point(8, 12)
        Me.PnL_InOutCalib.MaximumSize = New System.Drawing.Size(760, 460)
        Me.PnL_InOutCalib.MinimumSize = New System.Drawing.Size(760, 460)
        Me.PnL_InOutCalib.Name = "PnL_InOutCalib"
        Me.PnL_InOutCalib.Size = New System.Drawing.Size(760, 460)
        Me.PnL_InOutCalib.TabIndex = 0
        '
        'Pnl_D5060S_Rev0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_D5060S_Rev0"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Configuration.ResumeLayout(False)
        Me.Tab_Monitor.ResumeLayout(False)
        Me.Tab_Data_Logger.ResumeLayout(False)
        Me.Tab_Calibration.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Configuration As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Monitor As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Data_Logger As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Calibration As System.Windows.Forms.TabPage
    Friend WithEvents PnL_Input1 As D5060S_Rev0.PNL_Input
    Friend WithEvents PnL_Alarm1 As D5060S_Rev0.Pnl_Alarm
    Public WithEvents PNL_Monitor As D5060S_Rev0.PNL_Monitor
    Public WithEvents TM_D5060S As System.Windows.Forms.Timer
    Friend WithEvents BT_TM_D5060S As System.Windows.Forms.Button
    Public WithEvents PnL_Output1 As D5060S_Rev0.PNL_Output
    Friend WithEvents Pnl_Logger As D5060S_Rev0.Pnl_Logger
    Friend WithEvents PnL_InOutCalib As D5060S_Rev0.PNL_InOutCalib
    Friend WithEvents PnL_TAG As D5060S_Rev0.PNL_TAG

End Class
