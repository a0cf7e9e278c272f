<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomCBox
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
        Me.TXT_STATUS = New System.Windows.Forms.TextBox()
        Me.LBL_Description = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TXT_STATUS
        '
        Me.TXT_STATUS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TXT_STATUS.Enabled = False
        Me.TXT_STATUS.Location = New System.Drawing.Point(4, 2)
        Me.TXT_STATUS.Name = "TXT_STATUS"
        Me.TXT_STATUS.ReadOnly = True
        Me.TXT_STATUS.Size = New System.Drawing.Size(20, 20)
        Me.TXT_STATUS.TabIndex = 0
        '
        'LBL_Description
        '
        Me.LBL_Description.AutoSize = True
        Me.LBL_Description.Location = New System.Drawing.Point(30, 5)
        Me.LBL_Description.Name = "LBL_Description"
        Me.LBL_Description.Size = New System.Drawing.Size(39, 13)
        Me.LBL_Description.TabIndex = 1
        Me.LBL_Description.Text = "Label1"
        '
        'CustomCBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LBL_Description)
        Me.Controls.Add(Me.TXT_STATUS)
        Me.Name = "CustomCBox"
        Me.Size = New System.Drawing.Size(150, 25)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TXT_STATUS As System.Windows.Forms.TextBox
    Friend WithEvents LBL_Description As System.Windows.Forms.Label

End Class
