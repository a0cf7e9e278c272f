<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_5264_Rev1_2
    Inherits D5264S_Rev5.Pnl_5264

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pnl_strain_calibration = New D5264S_Rev1_2.Pnl_strain_calibration()
        Me.SuspendLayout()
        '
        'Pnl_strain_calibration
        '
        Me.Pnl_strain_calibration.Location = New System.Drawing.Point(190, 150)
        Me.Pnl_strain_calibration.Name = "Pnl_strain_calibration"
        Me.Pnl_strain_calibration.Visible = False
        '
        'Pnl_5264_Rev1_2
        '
        Me.Controls.Add(Me.Pnl_strain_calibration)
        Me.Name = "Pnl_5264_Rev1_2"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Pnl_strain_calibration As D5264S_Rev1_2.Pnl_strain_calibration
End Class
