<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_5264_Rev6
    Inherits D5264S_Rev5.Pnl_5264

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tab_Monitor = New System.Windows.Forms.TabPage()
        Me.Pnl_Chart = New D5264S_Rev5.Pnl_Chart()
        Me.Pnl_strain_calibration = New D5264S_Rev6.Pnl_strain_calibration()
        Me.Pnl_UserCalibration = New D5264S_Rev5.Pnl_UserCalibration()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Monitor)
        '
        'Tab_Monitor
        '
        Me.Tab_Monitor.Controls.Add(Me.Pnl_Chart)
        Me.Tab_Monitor.Name = "Tab_Monitor"
        Me.Tab_Monitor.Text = "Monitor"
        '
        'Pnl_Chart
        '
        Me.Pnl_Chart.Location = New System.Drawing.Point(0, 0)
        Me.Pnl_Chart.Name = "Pnl_Chart"
        Me.Pnl_Chart.Size = New System.Drawing.Size(772, 405)
        '
        'Pnl_strain_calibration
        '
        Me.Pnl_strain_calibration.Location = New System.Drawing.Point(190, 150)
        Me.Pnl_strain_calibration.Name = "Pnl_strain_calibration"
        Me.Pnl_strain_calibration.Visible = False
        '
        'Pnl_UserCalibration
        '
        Me.Pnl_UserCalibration.Location = New System.Drawing.Point(230, 40)
        Me.Pnl_UserCalibration.Name = "Pnl_UserCalibration"
        Me.Pnl_UserCalibration.Visible = False
        '
        'Pnl_5264_Rev6
        '
        Me.Controls.Add(Me.Pnl_strain_calibration)
        Me.Controls.Add(Me.Pnl_UserCalibration)
        Me.Name = "Pnl_5264_Rev6"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Tab_Monitor As System.Windows.Forms.TabPage
    Public WithEvents Pnl_Chart As D5264S_Rev5.Pnl_Chart
    Public WithEvents Pnl_strain_calibration As D5264S_Rev6.Pnl_strain_calibration
    Public WithEvents Pnl_UserCalibration As D5264S_Rev5.Pnl_UserCalibration
End Class
