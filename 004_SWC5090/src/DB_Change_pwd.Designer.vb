<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DB_Change_pwd
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DB_Change_pwd))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GB_PASSWORD = New System.Windows.Forms.GroupBox()
        Me.CB_PASSWORD_ACTIVATOR = New System.Windows.Forms.CheckBox()
        Me.CB_ShowPassword = New System.Windows.Forms.CheckBox()
        Me.LBL_confirmPwd = New System.Windows.Forms.Label()
        Me.TXT_CONF_PASSWORD = New System.Windows.Forms.TextBox()
        Me.LBL_newPwd = New System.Windows.Forms.Label()
        Me.TXT_NEW_PASSWORD = New System.Windows.Forms.TextBox()
        Me.LBL_oldPwd = New System.Windows.Forms.Label()
        Me.TXT_OLD_PASSWORD = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GB_PASSWORD.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(69, 150)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Save"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Exit"
        '
        'GB_PASSWORD
        '
        Me.GB_PASSWORD.Controls.Add(Me.CB_PASSWORD_ACTIVATOR)
        Me.GB_PASSWORD.Controls.Add(Me.CB_ShowPassword)
        Me.GB_PASSWORD.Controls.Add(Me.LBL_confirmPwd)
        Me.GB_PASSWORD.Controls.Add(Me.TXT_CONF_PASSWORD)
        Me.GB_PASSWORD.Controls.Add(Me.LBL_newPwd)
        Me.GB_PASSWORD.Controls.Add(Me.TXT_NEW_PASSWORD)
        Me.GB_PASSWORD.Controls.Add(Me.LBL_oldPwd)
        Me.GB_PASSWORD.Controls.Add(Me.TXT_OLD_PASSWORD)
        Me.GB_PASSWORD.Location = New System.Drawing.Point(3, 11)
        Me.GB_PASSWORD.MaximumSize = New System.Drawing.Size(264, 128)
        Me.GB_PASSWORD.MinimumSize = New System.Drawing.Size(264, 128)
        Me.GB_PASSWORD.Name = "GB_PASSWORD"
        Me.GB_PASSWORD.Size = New System.Drawing.Size(264, 128)
        Me.GB_PASSWORD.TabIndex = 6
        Me.GB_PASSWORD.TabStop = False
        Me.GB_PASSWORD.Text = "Password editing"
        '
        'CB_PASSWORD_ACTIVATOR
        '
        Me.CB_PASSWORD_ACTIVATOR.AutoSize = True
        Me.CB_PASSWORD_ACTIVATOR.Checked = True
        Me.CB_PASSWORD_ACTIVATOR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_PASSWORD_ACTIVATOR.Location = New System.Drawing.Point(147, 101)
        Me.CB_PASSWORD_ACTIVATOR.Name = "CB_PASSWORD_ACTIVATOR"
        Me.CB_PASSWORD_ACTIVATOR.Size = New System.Drawing.Size(107, 17)
        Me.CB_PASSWORD_ACTIVATOR.TabIndex = 7
        Me.CB_PASSWORD_ACTIVATOR.Text = "Enable password"
        Me.CB_PASSWORD_ACTIVATOR.UseVisualStyleBackColor = True
        '
        'CB_ShowPassword
        '
        Me.CB_ShowPassword.AutoSize = True
        Me.CB_ShowPassword.Location = New System.Drawing.Point(17, 101)
        Me.CB_ShowPassword.Name = "CB_ShowPassword"
        Me.CB_ShowPassword.Size = New System.Drawing.Size(101, 17)
        Me.CB_ShowPassword.TabIndex = 6
        Me.CB_ShowPassword.Text = "Show password"
        Me.CB_ShowPassword.UseVisualStyleBackColor = True
        '
        'LBL_confirmPwd
        '
        Me.LBL_confirmPwd.AutoSize = True
        Me.LBL_confirmPwd.Location = New System.Drawing.Point(9, 73)
        Me.LBL_confirmPwd.Name = "LBL_confirmPwd"
        Me.LBL_confirmPwd.Size = New System.Drawing.Size(90, 13)
        Me.LBL_confirmPwd.TabIndex = 5
        Me.LBL_confirmPwd.Text = "Confirm password"
        '
        'TXT_CONF_PASSWORD
        '
        Me.TXT_CONF_PASSWORD.Location = New System.Drawing.Point(106, 66)
        Me.TXT_CONF_PASSWORD.MaxLength = 16
        Me.TXT_CONF_PASSWORD.Name = "TXT_CONF_PASSWORD"
        Me.TXT_CONF_PASSWORD.Size = New System.Drawing.Size(150, 20)
        Me.TXT_CONF_PASSWORD.TabIndex = 4
        Me.TXT_CONF_PASSWORD.UseSystemPasswordChar = True
        '
        'LBL_newPwd
        '
        Me.LBL_newPwd.AutoSize = True
        Me.LBL_newPwd.Location = New System.Drawing.Point(9, 45)
        Me.LBL_newPwd.Name = "LBL_newPwd"
        Me.LBL_newPwd.Size = New System.Drawing.Size(77, 13)
        Me.LBL_newPwd.TabIndex = 3
        Me.LBL_newPwd.Text = "New password"
        '
        'TXT_NEW_PASSWORD
        '
        Me.TXT_NEW_PASSWORD.Location = New System.Drawing.Point(106, 38)
        Me.TXT_NEW_PASSWORD.MaxLength = 16
        Me.TXT_NEW_PASSWORD.Name = "TXT_NEW_PASSWORD"
        Me.TXT_NEW_PASSWORD.Size = New System.Drawing.Size(150, 20)
        Me.TXT_NEW_PASSWORD.TabIndex = 2
        Me.TXT_NEW_PASSWORD.UseSystemPasswordChar = True
        '
        'LBL_oldPwd
        '
        Me.LBL_oldPwd.AutoSize = True
        Me.LBL_oldPwd.Location = New System.Drawing.Point(9, 17)
        Me.LBL_oldPwd.Name = "LBL_oldPwd"
        Me.LBL_oldPwd.Size = New System.Drawing.Size(71, 13)
        Me.LBL_oldPwd.TabIndex = 1
        Me.LBL_oldPwd.Text = "Old password"
        '
        'TXT_OLD_PASSWORD
        '
        Me.TXT_OLD_PASSWORD.Location = New System.Drawing.Point(106, 10)
        Me.TXT_OLD_PASSWORD.MaxLength = 16
        Me.TXT_OLD_PASSWORD.Name = "TXT_OLD_PASSWORD"
        Me.TXT_OLD_PASSWORD.Size = New System.Drawing.Size(150, 20)
        Me.TXT_OLD_PASSWORD.TabIndex = 0
        Me.TXT_OLD_PASSWORD.UseSystemPasswordChar = True
        '
        'DB_Change_pwd
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(269, 191)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GB_PASSWORD)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(285, 230)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(285, 230)
        Me.Name = "DB_Change_pwd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change password"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GB_PASSWORD.ResumeLayout(False)
        Me.GB_PASSWORD.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GB_PASSWORD As System.Windows.Forms.GroupBox
    Friend WithEvents CB_ShowPassword As System.Windows.Forms.CheckBox
    Friend WithEvents LBL_confirmPwd As System.Windows.Forms.Label
    Friend WithEvents TXT_CONF_PASSWORD As System.Windows.Forms.TextBox
    Friend WithEvents LBL_newPwd As System.Windows.Forms.Label
    Friend WithEvents TXT_NEW_PASSWORD As System.Windows.Forms.TextBox
    Friend WithEvents LBL_oldPwd As System.Windows.Forms.Label
    Friend WithEvents TXT_OLD_PASSWORD As System.Windows.Forms.TextBox
    Friend WithEvents CB_PASSWORD_ACTIVATOR As System.Windows.Forms.CheckBox
End Class
