<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DBox_Maintenance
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
        Me.LB_Question = New System.Windows.Forms.Label()
        Me.BT_OK = New System.Windows.Forms.Button()
        Me.BT_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB_Question
        '
        Me.LB_Question.AutoSize = True
        Me.LB_Question.Location = New System.Drawing.Point(12, 12)
        Me.LB_Question.Name = "LB_Question"
        Me.LB_Question.Text = "Leave maintenance mode and return the module to normal operation?"
        '
        'BT_OK
        '
        Me.BT_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BT_OK.Location = New System.Drawing.Point(181, 44)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(75, 23)
        Me.BT_OK.TabIndex = 0
        Me.BT_OK.Text = "OK"
        '
        'BT_Cancel
        '
        Me.BT_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BT_Cancel.Location = New System.Drawing.Point(262, 44)
        Me.BT_Cancel.Name = "BT_Cancel"
        Me.BT_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.BT_Cancel.TabIndex = 1
        Me.BT_Cancel.Text = "Cancel"
        '
        'DBox_Maintenance
        '
        Me.AcceptButton = Me.BT_OK
        Me.CancelButton = Me.BT_Cancel
        Me.ClientSize = New System.Drawing.Size(349, 79)
        Me.Controls.Add(Me.LB_Question)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.BT_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DBox_Maintenance"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Maintenance mode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB_Question As System.Windows.Forms.Label
    Friend WithEvents BT_OK As System.Windows.Forms.Button
    Friend WithEvents BT_Cancel As System.Windows.Forms.Button
End Class
