<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormModbus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LB_Address = New System.Windows.Forms.Label()
        Me.LB_Baud = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CB_Format = New System.Windows.Forms.ComboBox()
        Me.CB_Baud = New System.Windows.Forms.ComboBox()
        Me.TX_Address = New System.Windows.Forms.TextBox()
        Me.BT_Ok = New System.Windows.Forms.Button()
        Me.BT_Cancel = New System.Windows.Forms.Button()
        Me.GR_Data = New System.Windows.Forms.GroupBox()
        Me.CB_WR_PROTECTION = New System.Windows.Forms.ComboBox()
        Me.LBL_WR_PROTECTION = New System.Windows.Forms.Label()
        Me.CB_BigLittleEndian = New System.Windows.Forms.ComboBox()
        Me.lbl_Endianness = New System.Windows.Forms.Label()
        Me.CB_Termination_Resistance = New System.Windows.Forms.ComboBox()
        Me.Lbl_TermRes = New System.Windows.Forms.Label()
        Me.GR_Buttons = New System.Windows.Forms.GroupBox()
        Me.GR_Data.SuspendLayout()
        Me.GR_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB_Address
        '
        Me.LB_Address.Location = New System.Drawing.Point(8, 17)
        Me.LB_Address.Name = "LB_Address"
        Me.LB_Address.Size = New System.Drawing.Size(63, 20)
        Me.LB_Address.TabIndex = 56
        Me.LB_Address.Text = "Address"
        Me.LB_Address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_Baud
        '
        Me.LB_Baud.Location = New System.Drawing.Point(6, 45)
        Me.LB_Baud.Name = "LB_Baud"
        Me.LB_Baud.Size = New System.Drawing.Size(63, 21)
        Me.LB_Baud.TabIndex = 57
        Me.LB_Baud.Text = "Baud Rate"
        Me.LB_Baud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LB_Baud.UseWaitCursor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 74)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 21)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Format"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_Format
        '
        Me.CB_Format.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Format.FormattingEnabled = True
        Me.CB_Format.Items.AddRange(New Object() {"no parity       1 stop bit", "even parity   1 stop bit", "odd parity     1 stop bit"})
        Me.CB_Format.Location = New System.Drawing.Point(78, 74)
        Me.CB_Format.Name = "CB_Format"
        Me.CB_Format.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Format.Size = New System.Drawing.Size(135, 21)
        Me.CB_Format.TabIndex = 6
        '
        'CB_Baud
        '
        Me.CB_Baud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Baud.FormattingEnabled = True
        Me.CB_Baud.Items.AddRange(New Object() {"4800", "9600", "19200", "38400", "57600", "115200"})
        Me.CB_Baud.Location = New System.Drawing.Point(78, 45)
        Me.CB_Baud.Name = "CB_Baud"
        Me.CB_Baud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Baud.Size = New System.Drawing.Size(135, 21)
        Me.CB_Baud.TabIndex = 5
        '
        'TX_Address
        '
        Me.TX_Address.Location = New System.Drawing.Point(78, 17)
        Me.TX_Address.Name = "TX_Address"
        Me.TX_Address.Size = New System.Drawing.Size(75, 20)
        Me.TX_Address.TabIndex = 4
        Me.TX_Address.Text = "1"
        Me.TX_Address.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT_Ok
        '
        Me.BT_Ok.Location = New System.Drawing.Point(15, 15)
        Me.BT_Ok.Name = "BT_Ok"
        Me.BT_Ok.Size = New System.Drawing.Size(85, 25)
        Me.BT_Ok.TabIndex = 2
        Me.BT_Ok.Text = "Ok"
        Me.BT_Ok.UseVisualStyleBackColor = True
        '
        'BT_Cancel
        '
        Me.BT_Cancel.Location = New System.Drawing.Point(120, 15)
        Me.BT_Cancel.Name = "BT_Cancel"
        Me.BT_Cancel.Size = New System.Drawing.Size(85, 25)
        Me.BT_Cancel.TabIndex = 1
        Me.BT_Cancel.Text = "Cancel"
        Me.BT_Cancel.UseVisualStyleBackColor = True
        '
        'GR_Data
        '
        Me.GR_Data.Controls.Add(Me.CB_WR_PROTECTION)
        Me.GR_Data.Controls.Add(Me.LBL_WR_PROTECTION)
        Me.GR_Data.Controls.Add(Me.CB_BigLittleEndian)
        Me.GR_Data.Controls.Add(Me.lbl_Endianness)
        Me.GR_Data.Controls.Add(Me.CB_Termination_Resistance)
        Me.GR_Data.Controls.Add(Me.Lbl_TermRes)
        Me.GR_Data.Controls.Add(Me.LB_Address)
        Me.GR_Data.Controls.Add(Me.TX_Address)
        Me.GR_Data.Controls.Add(Me.LB_Baud)
        Me.GR_Data.Controls.Add(Me.CB_Baud)
        Me.GR_Data.Controls.Add(Me.CB_Format)
        Me.GR_Data.Controls.Add(Me.Label16)
        Me.GR_Data.Location = New System.Drawing.Point(5, 12)
        Me.GR_Data.Name = "GR_Data"
        Me.GR_Data.Size = New System.Drawing.Size(220, 213)
        Me.GR_Data.TabIndex = 3
        Me.GR_Data.TabStop = False
        '
        'CB_WR_PROTECTION
        '
        Me.CB_WR_PROTECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_WR_PROTECTION.FormattingEnabled = True
        Me.CB_WR_PROTECTION.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.CB_WR_PROTECTION.Location = New System.Drawing.Point(78, 161)
        Me.CB_WR_PROTECTION.Name = "CB_WR_PROTECTION"
        Me.CB_WR_PROTECTION.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_WR_PROTECTION.Size = New System.Drawing.Size(135, 21)
        Me.CB_WR_PROTECTION.TabIndex = 65
        Me.CB_WR_PROTECTION.Visible = False
        '
        'LBL_WR_PROTECTION
        '
        Me.LBL_WR_PROTECTION.Location = New System.Drawing.Point(4, 161)
        Me.LBL_WR_PROTECTION.Name = "LBL_WR_PROTECTION"
        Me.LBL_WR_PROTECTION.Size = New System.Drawing.Size(77, 21)
        Me.LBL_WR_PROTECTION.TabIndex = 66
        Me.LBL_WR_PROTECTION.Text = "WR protection"
        Me.LBL_WR_PROTECTION.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBL_WR_PROTECTION.Visible = False
        '
        'CB_BigLittleEndian
        '
        Me.CB_BigLittleEndian.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_BigLittleEndian.FormattingEnabled = True
        Me.CB_BigLittleEndian.Items.AddRange(New Object() {"Little Endian", "Big Endian"})
        Me.CB_BigLittleEndian.Location = New System.Drawing.Point(78, 132)
        Me.CB_BigLittleEndian.Name = "CB_BigLittleEndian"
        Me.CB_BigLittleEndian.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_BigLittleEndian.Size = New System.Drawing.Size(135, 21)
        Me.CB_BigLittleEndian.TabIndex = 61
        Me.CB_BigLittleEndian.Visible = False
        '
        'lbl_Endianness
        '
        Me.lbl_Endianness.Location = New System.Drawing.Point(6, 132)
        Me.lbl_Endianness.Name = "lbl_Endianness"
        Me.lbl_Endianness.Size = New System.Drawing.Size(63, 21)
        Me.lbl_Endianness.TabIndex = 62
        Me.lbl_Endianness.Text = "Endianness"
        Me.lbl_Endianness.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_Endianness.Visible = False
        '
        'CB_Termination_Resistance
        '
        Me.CB_Termination_Resistance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Termination_Resistance.FormattingEnabled = True
        Me.CB_Termination_Resistance.Items.AddRange(New Object() {"OFF", "ON"})
        Me.CB_Termination_Resistance.Location = New System.Drawing.Point(78, 103)
        Me.CB_Termination_Resistance.Name = "CB_Termination_Resistance"
        Me.CB_Termination_Resistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Termination_Resistance.Size = New System.Drawing.Size(135, 21)
        Me.CB_Termination_Resistance.TabIndex = 59
        Me.CB_Termination_Resistance.Visible = False
        '
        'Lbl_TermRes
        '
        Me.Lbl_TermRes.Location = New System.Drawing.Point(6, 103)
        Me.Lbl_TermRes.Name = "Lbl_TermRes"
        Me.Lbl_TermRes.Size = New System.Drawing.Size(63, 21)
        Me.Lbl_TermRes.TabIndex = 60
        Me.Lbl_TermRes.Text = "Term Res"
        Me.Lbl_TermRes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_TermRes.Visible = False
        '
        'GR_Buttons
        '
        Me.GR_Buttons.Controls.Add(Me.BT_Ok)
        Me.GR_Buttons.Controls.Add(Me.BT_Cancel)
        Me.GR_Buttons.Location = New System.Drawing.Point(5, 231)
        Me.GR_Buttons.Name = "GR_Buttons"
        Me.GR_Buttons.Size = New System.Drawing.Size(220, 50)
        Me.GR_Buttons.TabIndex = 0
        Me.GR_Buttons.TabStop = False
        '
        'FormModbus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 293)
        Me.ControlBox = False
        Me.Controls.Add(Me.GR_Buttons)
        Me.Controls.Add(Me.GR_Data)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(246, 332)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(246, 332)
        Me.Name = "FormModbus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Module Modbus Setup"
        Me.GR_Data.ResumeLayout(False)
        Me.GR_Data.PerformLayout()
        Me.GR_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LB_Address As Label
    Friend WithEvents LB_Baud As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents CB_Format As ComboBox
    Friend WithEvents CB_Baud As ComboBox
    Friend WithEvents TX_Address As TextBox
    Friend WithEvents BT_Ok As Button
    Friend WithEvents BT_Cancel As Button
    Friend WithEvents GR_Data As GroupBox
    Friend WithEvents GR_Buttons As GroupBox
    Friend WithEvents CB_Termination_Resistance As ComboBox
    Friend WithEvents Lbl_TermRes As Label
    Friend WithEvents CB_BigLittleEndian As ComboBox
    Friend WithEvents lbl_Endianness As Label
    Friend WithEvents CB_WR_PROTECTION As ComboBox
    Friend WithEvents LBL_WR_PROTECTION As Label
End Class
