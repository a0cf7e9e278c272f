<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DBOX_Calibration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LB_FRC = New System.Windows.Forms.Label()
        Me.TXT_MEAS = New System.Windows.Forms.TextBox()
        Me.BT_OK = New System.Windows.Forms.Button()
        Me.BT_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB_FRC
        '
        Me.LB_FRC.AutoSize = True
        Me.LB_FRC.Location = New System.Drawing.Point(12, 12)
        Me.LB_FRC.Name = "LB_FRC"
        '
        'TXT_MEAS
        '
        Me.TXT_MEAS.Location = New System.Drawing.Point(12, 48)
        Me.TXT_MEAS.Name = "TXT_MEAS"
        Me.TXT_MEAS.Size = New System.Drawing.Size(100, 20)
        Me.TXT_MEAS.TabIndex = 0
        Me.TXT_MEAS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT_OK
        '
        Me.BT_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BT_OK.Location = New System.Drawing.Point(101, 84)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(75, 23)
        Me.BT_OK.TabIndex = 1
        Me.BT_OK.Text = "OK"
        '
        'BT_Cancel
        '
        Me.BT_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BT_Cancel.Location = New System.Drawing.Point(182, 84)
        Me.BT_Cancel.Name = "BT_Cancel"
        Me.BT_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.BT_Cancel.TabIndex = 2
        Me.BT_Cancel.Text = "Cancel"
        '
        'DBOX_Calibration
        '
        Me.AcceptButton = Me.BT_OK
        Me.CancelButton = Me.BT_Cancel
        Me.ClientSize = New System.Drawing.Size(269, 119)
        Me.Controls.Add(Me.LB_FRC)
        Me.Controls.Add(Me.TXT_MEAS)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.BT_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DBOX_Calibration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB_FRC As System.Windows.Forms.Label
    Friend WithEvents TXT_MEAS As System.Windows.Forms.TextBox
    Friend WithEvents BT_OK As System.Windows.Forms.Button
    Friend WithEvents BT_Cancel As System.Windows.Forms.Button
End Class
