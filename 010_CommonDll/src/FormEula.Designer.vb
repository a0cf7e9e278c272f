<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEula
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RT_Eula = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BT_Save = New System.Windows.Forms.Button()
        Me.BT_Ok = New System.Windows.Forms.Button()
        Me.BT_Deny = New System.Windows.Forms.Button()
        Me.BT_Accept = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RT_Eula
        '
        Me.RT_Eula.Location = New System.Drawing.Point(15, 5)
        Me.RT_Eula.Name = "RT_Eula"
        Me.RT_Eula.ReadOnly = True
        Me.RT_Eula.Size = New System.Drawing.Size(565, 425)
        Me.RT_Eula.TabIndex = 2
        Me.RT_Eula.TabStop = False
        Me.RT_Eula.Text = vbLf & vbLf & vbLf
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BT_Save)
        Me.GroupBox1.Controls.Add(Me.BT_Ok)
        Me.GroupBox1.Controls.Add(Me.BT_Deny)
        Me.GroupBox1.Controls.Add(Me.BT_Accept)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 435)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(565, 50)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'BT_Save
        '
        Me.BT_Save.Location = New System.Drawing.Point(10, 15)
        Me.BT_Save.Name = "BT_Save"
        Me.BT_Save.Size = New System.Drawing.Size(150, 25)
        Me.BT_Save.TabIndex = 3
        Me.BT_Save.Text = "Save a Copy of EULA"
        Me.BT_Save.UseVisualStyleBackColor = True
        '
        'BT_Ok
        '
        Me.BT_Ok.Location = New System.Drawing.Point(245, 15)
        Me.BT_Ok.Name = "BT_Ok"
        Me.BT_Ok.Size = New System.Drawing.Size(80, 25)
        Me.BT_Ok.TabIndex = 2
        Me.BT_Ok.Text = "Ok"
        Me.BT_Ok.UseVisualStyleBackColor = True
        '
        'BT_Deny
        '
        Me.BT_Deny.Location = New System.Drawing.Point(445, 15)
        Me.BT_Deny.Name = "BT_Deny"
        Me.BT_Deny.Size = New System.Drawing.Size(110, 25)
        Me.BT_Deny.TabIndex = 1
        Me.BT_Deny.Text = "Deny"
        Me.BT_Deny.UseVisualStyleBackColor = True
        '
        'BT_Accept
        '
        Me.BT_Accept.Location = New System.Drawing.Point(325, 15)
        Me.BT_Accept.Name = "BT_Accept"
        Me.BT_Accept.Size = New System.Drawing.Size(110, 25)
        Me.BT_Accept.TabIndex = 0
        Me.BT_Accept.Text = "Accept"
        Me.BT_Accept.UseVisualStyleBackColor = True
        '
        'FormEula
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 488)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RT_Eula)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormEula"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sample Vendor - End User License Agrement"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RT_Eula As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BT_Accept As System.Windows.Forms.Button
    Friend WithEvents BT_Deny As System.Windows.Forms.Button
    Friend WithEvents BT_Ok As System.Windows.Forms.Button
    Friend WithEvents BT_Save As System.Windows.Forms.Button
End Class
