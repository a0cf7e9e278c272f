<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Custom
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BT_Save = New System.Windows.Forms.Button()
        Me.Btn_Clear = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.dgvCustomC = New System.Windows.Forms.DataGridView()
        Me.lbl_Tstep = New System.Windows.Forms.Label()
        Me.lbl_TMax = New System.Windows.Forms.Label()
        Me.TXT_Tmax = New System.Windows.Forms.TextBox()
        Me.lbl_Tmin = New System.Windows.Forms.Label()
        Me.TXT_Tmin = New System.Windows.Forms.TextBox()
        Me.CB_Step = New System.Windows.Forms.ComboBox()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.BTN_SAVE_CUSTOM_FILE = New System.Windows.Forms.Button()
        Me.BTN_LOAD_CUSTOM_FILE = New System.Windows.Forms.Button()
        Me.LBL_Values = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dgvCustomC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BT_Save
        '
        Me.BT_Save.Location = New System.Drawing.Point(540, 421)
        Me.BT_Save.Name = "BT_Save"
        Me.BT_Save.Size = New System.Drawing.Size(96, 23)
        Me.BT_Save.TabIndex = 131
        Me.BT_Save.Text = "Save"
        Me.BT_Save.UseVisualStyleBackColor = True
        '
        'Btn_Clear
        '
        Me.Btn_Clear.Location = New System.Drawing.Point(328, 421)
        Me.Btn_Clear.Name = "Btn_Clear"
        Me.Btn_Clear.Size = New System.Drawing.Size(96, 23)
        Me.Btn_Clear.TabIndex = 130
        Me.Btn_Clear.Text = "Clear"
        Me.Btn_Clear.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(434, 421)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(96, 23)
        Me.Btn_Close.TabIndex = 129
        Me.Btn_Close.Text = "Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'dgvCustomC
        '
        Me.dgvCustomC.AllowUserToAddRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.dgvCustomC.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCustomC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomC.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgvCustomC.Location = New System.Drawing.Point(3, 108)
        Me.dgvCustomC.MaximumSize = New System.Drawing.Size(745, 310)
        Me.dgvCustomC.MinimumSize = New System.Drawing.Size(745, 310)
        Me.dgvCustomC.Name = "dgvCustomC"
        Me.dgvCustomC.RowHeadersWidth = 80
        Me.dgvCustomC.Size = New System.Drawing.Size(745, 310)
        Me.dgvCustomC.TabIndex = 128
        '
        'lbl_Tstep
        '
        Me.lbl_Tstep.AutoSize = True
        Me.lbl_Tstep.Location = New System.Drawing.Point(3, 69)
        Me.lbl_Tstep.Name = "lbl_Tstep"
        Me.lbl_Tstep.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Tstep.TabIndex = 127
        Me.lbl_Tstep.Text = "Table step  [Ω]"
        '
        'lbl_TMax
        '
        Me.lbl_TMax.AutoSize = True
        Me.lbl_TMax.Location = New System.Drawing.Point(3, 47)
        Me.lbl_TMax.Name = "lbl_TMax"
        Me.lbl_TMax.Size = New System.Drawing.Size(76, 13)
        Me.lbl_TMax.TabIndex = 126
        Me.lbl_TMax.Text = "Upper limit  [Ω]"
        '
        'TXT_Tmax
        '
        Me.TXT_Tmax.Location = New System.Drawing.Point(99, 44)
        Me.TXT_Tmax.MaxLength = 4
        Me.TXT_Tmax.Name = "TXT_Tmax"
        Me.TXT_Tmax.Size = New System.Drawing.Size(85, 20)
        Me.TXT_Tmax.TabIndex = 123
        Me.TXT_Tmax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Tmin
        '
        Me.lbl_Tmin.AutoSize = True
        Me.lbl_Tmin.Location = New System.Drawing.Point(3, 25)
        Me.lbl_Tmin.Name = "lbl_Tmin"
        Me.lbl_Tmin.Size = New System.Drawing.Size(76, 13)
        Me.lbl_Tmin.TabIndex = 125
        Me.lbl_Tmin.Text = "Lower limit  [Ω]"
        '
        'TXT_Tmin
        '
        Me.TXT_Tmin.Location = New System.Drawing.Point(99, 22)
        Me.TXT_Tmin.MaxLength = 4
        Me.TXT_Tmin.Name = "TXT_Tmin"
        Me.TXT_Tmin.Size = New System.Drawing.Size(85, 20)
        Me.TXT_Tmin.TabIndex = 122
        Me.TXT_Tmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_Step
        '
        Me.CB_Step.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Step.FormattingEnabled = True
        Me.CB_Step.Location = New System.Drawing.Point(99, 66)
        Me.CB_Step.Name = "CB_Step"
        Me.CB_Step.Size = New System.Drawing.Size(86, 21)
        Me.CB_Step.TabIndex = 124
        '
        'OFD
        '
        Me.OFD.FileName = "OpenFileDialog1"
        '
        'BTN_SAVE_CUSTOM_FILE
        '
        Me.BTN_SAVE_CUSTOM_FILE.Location = New System.Drawing.Point(222, 421)
        Me.BTN_SAVE_CUSTOM_FILE.Name = "BTN_SAVE_CUSTOM_FILE"
        Me.BTN_SAVE_CUSTOM_FILE.Size = New System.Drawing.Size(96, 23)
        Me.BTN_SAVE_CUSTOM_FILE.TabIndex = 133
        Me.BTN_SAVE_CUSTOM_FILE.Text = "Export to file"
        Me.BTN_SAVE_CUSTOM_FILE.UseVisualStyleBackColor = True
        '
        'BTN_LOAD_CUSTOM_FILE
        '
        Me.BTN_LOAD_CUSTOM_FILE.Location = New System.Drawing.Point(116, 421)
        Me.BTN_LOAD_CUSTOM_FILE.Name = "BTN_LOAD_CUSTOM_FILE"
        Me.BTN_LOAD_CUSTOM_FILE.Size = New System.Drawing.Size(96, 23)
        Me.BTN_LOAD_CUSTOM_FILE.TabIndex = 132
        Me.BTN_LOAD_CUSTOM_FILE.Text = "Import from file"
        Me.BTN_LOAD_CUSTOM_FILE.UseVisualStyleBackColor = True
        '
        'LBL_Values
        '
        Me.LBL_Values.AutoSize = True
        Me.LBL_Values.Location = New System.Drawing.Point(3, 91)
        Me.LBL_Values.Name = "LBL_Values"
        Me.LBL_Values.Size = New System.Drawing.Size(130, 13)
        Me.LBL_Values.TabIndex = 134
        Me.LBL_Values.Text = "Values  expressed in [mΩ]"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(209, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(397, 13)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "When using a custom sensor, the module is no longer SIL2 approved"
        '
        'Pnl_Custom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBL_Values)
        Me.Controls.Add(Me.BTN_SAVE_CUSTOM_FILE)
        Me.Controls.Add(Me.BTN_LOAD_CUSTOM_FILE)
        Me.Controls.Add(Me.BT_Save)
        Me.Controls.Add(Me.Btn_Clear)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.dgvCustomC)
        Me.Controls.Add(Me.lbl_Tstep)
        Me.Controls.Add(Me.lbl_TMax)
        Me.Controls.Add(Me.TXT_Tmax)
        Me.Controls.Add(Me.lbl_Tmin)
        Me.Controls.Add(Me.TXT_Tmin)
        Me.Controls.Add(Me.CB_Step)
        Me.MaximumSize = New System.Drawing.Size(752, 449)
        Me.MinimumSize = New System.Drawing.Size(752, 449)
        Me.Name = "Pnl_Custom"
        Me.Size = New System.Drawing.Size(752, 449)
        CType(Me.dgvCustomC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BT_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Clear As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents dgvCustomC As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Tstep As System.Windows.Forms.Label
    Friend WithEvents lbl_TMax As System.Windows.Forms.Label
    Friend WithEvents TXT_Tmax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tmin As System.Windows.Forms.Label
    Friend WithEvents TXT_Tmin As System.Windows.Forms.TextBox
    Friend WithEvents CB_Step As System.Windows.Forms.ComboBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BTN_SAVE_CUSTOM_FILE As System.Windows.Forms.Button
    Friend WithEvents BTN_LOAD_CUSTOM_FILE As System.Windows.Forms.Button
    Friend WithEvents LBL_Values As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
