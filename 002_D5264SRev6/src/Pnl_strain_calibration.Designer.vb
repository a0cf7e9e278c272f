<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_strain_calibration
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TXT__Strain_Reference = New System.Windows.Forms.TextBox()
        Me.Lbl_Max_user_range = New System.Windows.Forms.Label()
        Me.TXT_Strain_In_Max_user_range = New System.Windows.Forms.TextBox()
        Me.Lbl_Ref_Weight = New System.Windows.Forms.Label()
        Me.BTN_Aquire_Reference = New System.Windows.Forms.Button()
        Me.Btn_Aquire_Zero = New System.Windows.Forms.Button()
        Me.BTN_BACK = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.BTN_BACK)
        Me.GroupBox3.Controls.Add(Me.TXT__Strain_Reference)
        Me.GroupBox3.Controls.Add(Me.Lbl_Max_user_range)
        Me.GroupBox3.Controls.Add(Me.TXT_Strain_In_Max_user_range)
        Me.GroupBox3.Controls.Add(Me.Lbl_Ref_Weight)
        Me.GroupBox3.Controls.Add(Me.BTN_Aquire_Reference)
        Me.GroupBox3.Controls.Add(Me.Btn_Aquire_Zero)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(400, 200)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Strain calibration"
        '
        'TXT__Strain_Reference
        '
        Me.TXT__Strain_Reference.Enabled = False
        Me.TXT__Strain_Reference.Location = New System.Drawing.Point(179, 91)
        Me.TXT__Strain_Reference.MaxLength = 6
        Me.TXT__Strain_Reference.Name = "TXT__Strain_Reference"
        Me.TXT__Strain_Reference.ReadOnly = True
        Me.TXT__Strain_Reference.Size = New System.Drawing.Size(50, 20)
        Me.TXT__Strain_Reference.TabIndex = 137
        Me.TXT__Strain_Reference.Text = "1"
        Me.TXT__Strain_Reference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Max_user_range
        '
        Me.Lbl_Max_user_range.Location = New System.Drawing.Point(54, 56)
        Me.Lbl_Max_user_range.Name = "Lbl_Max_user_range"
        Me.Lbl_Max_user_range.Size = New System.Drawing.Size(116, 20)
        Me.Lbl_Max_user_range.TabIndex = 133
        Me.Lbl_Max_user_range.Text = "Maximum strain [Div] :"
        Me.Lbl_Max_user_range.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_Strain_In_Max_user_range
        '
        Me.TXT_Strain_In_Max_user_range.Location = New System.Drawing.Point(179, 56)
        Me.TXT_Strain_In_Max_user_range.MaxLength = 6
        Me.TXT_Strain_In_Max_user_range.Name = "TXT_Strain_In_Max_user_range"
        Me.TXT_Strain_In_Max_user_range.Size = New System.Drawing.Size(50, 20)
        Me.TXT_Strain_In_Max_user_range.TabIndex = 134
        Me.TXT_Strain_In_Max_user_range.Text = "1"
        Me.TXT_Strain_In_Max_user_range.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_Ref_Weight
        '
        Me.Lbl_Ref_Weight.Location = New System.Drawing.Point(54, 90)
        Me.Lbl_Ref_Weight.Name = "Lbl_Ref_Weight"
        Me.Lbl_Ref_Weight.Size = New System.Drawing.Size(128, 20)
        Me.Lbl_Ref_Weight.TabIndex = 135
        Me.Lbl_Ref_Weight.Text = "Reference strain [Div] :"
        Me.Lbl_Ref_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BTN_Aquire_Reference
        '
        Me.BTN_Aquire_Reference.Location = New System.Drawing.Point(217, 122)
        Me.BTN_Aquire_Reference.Name = "BTN_Aquire_Reference"
        Me.BTN_Aquire_Reference.Size = New System.Drawing.Size(129, 23)
        Me.BTN_Aquire_Reference.TabIndex = 1
        Me.BTN_Aquire_Reference.Text = "Acquire Reference"
        Me.BTN_Aquire_Reference.UseVisualStyleBackColor = True
        '
        'Btn_Aquire_Zero
        '
        Me.Btn_Aquire_Zero.Location = New System.Drawing.Point(57, 122)
        Me.Btn_Aquire_Zero.Name = "Btn_Aquire_Zero"
        Me.Btn_Aquire_Zero.Size = New System.Drawing.Size(129, 23)
        Me.Btn_Aquire_Zero.TabIndex = 0
        Me.Btn_Aquire_Zero.Text = "Acquire Zero"
        Me.Btn_Aquire_Zero.UseVisualStyleBackColor = True
        '
        'BTN_BACK
        '
        Me.BTN_BACK.Location = New System.Drawing.Point(271, 177)
        Me.BTN_BACK.Name = "BTN_BACK"
        Me.BTN_BACK.Size = New System.Drawing.Size(129, 23)
        Me.BTN_BACK.TabIndex = 138
        Me.BTN_BACK.Text = "Exit"
        Me.BTN_BACK.UseVisualStyleBackColor = True
        '
        'Pnl_strain_calibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "Pnl_strain_calibration"
        Me.Size = New System.Drawing.Size(400, 200)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT__Strain_Reference As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Max_user_range As System.Windows.Forms.Label
    Friend WithEvents TXT_Strain_In_Max_user_range As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ref_Weight As System.Windows.Forms.Label
    Friend WithEvents BTN_Aquire_Reference As System.Windows.Forms.Button
    Friend WithEvents Btn_Aquire_Zero As System.Windows.Forms.Button
    Friend WithEvents BTN_BACK As System.Windows.Forms.Button

End Class
