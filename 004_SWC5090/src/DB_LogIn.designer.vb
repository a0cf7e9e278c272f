<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DB_LogIn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DB_LogIn))
        Me.CB_ShowPassword = New System.Windows.Forms.CheckBox()
        Me.TXT_PWD = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_USER = New System.Windows.Forms.ComboBox()
        Me.PNL_Retry = New System.Windows.Forms.Panel()
        Me.LBL_TIME = New System.Windows.Forms.Label()
        Me.LBL_TIME_2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BTN_EXIT = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PNL_Retry.SuspendLayout()
        Me.SuspendLayout()
        '
        'CB_ShowPassword
        '
        Me.CB_ShowPassword.AutoSize = True
        Me.CB_ShowPassword.Location = New System.Drawing.Point(191, 34)
        Me.CB_ShowPassword.Name = "CB_ShowPassword"
        Me.CB_ShowPassword.Size = New System.Drawing.Size(101, 17)
        Me.CB_ShowPassword.TabIndex = 23
        Me.CB_ShowPassword.Text = "Show password"
        Me.CB_ShowPassword.UseVisualStyleBackColor = True
        '
        'TXT_PWD
        '
        Me.TXT_PWD.Location = New System.Drawing.Point(66, 32)
        Me.TXT_PWD.Margin = New System.Windows.Forms.Padding(2)
        Me.TXT_PWD.MaxLength = 16
        Me.TXT_PWD.Name = "TXT_PWD"
        Me.TXT_PWD.Size = New System.Drawing.Size(121, 20)
        Me.TXT_PWD.TabIndex = 21
        Me.TXT_PWD.UseSystemPasswordChar = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 36)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Password:"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(25, 176)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(130, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "User"
        '
        'CB_USER
        '
        Me.CB_USER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_USER.FormattingEnabled = True
        Me.CB_USER.Items.AddRange(New Object() {"Observer", "Administrator"})
        Me.CB_USER.Location = New System.Drawing.Point(66, 6)
        Me.CB_USER.Name = "CB_USER"
        Me.CB_USER.Size = New System.Drawing.Size(121, 21)
        Me.CB_USER.TabIndex = 25
        '
        'PNL_Retry
        '
        Me.PNL_Retry.Controls.Add(Me.Label3)
        Me.PNL_Retry.Controls.Add(Me.LBL_TIME)
        Me.PNL_Retry.Controls.Add(Me.LBL_TIME_2)
        Me.PNL_Retry.Controls.Add(Me.Label2)
        Me.PNL_Retry.Location = New System.Drawing.Point(6, 2)
        Me.PNL_Retry.Name = "PNL_Retry"
        Me.PNL_Retry.Size = New System.Drawing.Size(322, 207)
        Me.PNL_Retry.TabIndex = 26
        Me.PNL_Retry.Visible = False
        '
        'LBL_TIME
        '
        Me.LBL_TIME.AutoSize = True
        Me.LBL_TIME.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIME.Location = New System.Drawing.Point(7, 145)
        Me.LBL_TIME.Name = "LBL_TIME"
        Me.LBL_TIME.Size = New System.Drawing.Size(21, 15)
        Me.LBL_TIME.TabIndex = 2
        Me.LBL_TIME.Text = "60"
        '
        'LBL_TIME_2
        '
        Me.LBL_TIME_2.AutoSize = True
        Me.LBL_TIME_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIME_2.Location = New System.Drawing.Point(32, 146)
        Me.LBL_TIME_2.Name = "LBL_TIME_2"
        Me.LBL_TIME_2.Size = New System.Drawing.Size(28, 15)
        Me.LBL_TIME_2.TabIndex = 1
        Me.LBL_TIME_2.Text = "sec"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(304, 56)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Invalid password!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The passwo" & _
    "rd input is blocked because an invalid password." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "After the block" & _
    "ing period has expired a new retry is possible."
        '
        'BTN_EXIT
        '
        Me.BTN_EXIT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BTN_EXIT.Location = New System.Drawing.Point(179, 176)
        Me.BTN_EXIT.Name = "BTN_EXIT"
        Me.BTN_EXIT.Size = New System.Drawing.Size(130, 23)
        Me.BTN_EXIT.TabIndex = 3
        Me.BTN_EXIT.Text = "EXIT"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(292, 56)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Note:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the lockout is interrupted before it expires, a new" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "lockout pe" & _
    "riod will be activated when the program" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "starts."
        '
        'DB_LogIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 211)
        Me.ControlBox = False
        Me.Controls.Add(Me.BTN_EXIT)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.PNL_Retry)
        Me.Controls.Add(Me.TXT_PWD)
        Me.Controls.Add(Me.CB_USER)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_ShowPassword)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(350, 250)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 250)
        Me.Name = "DB_LogIn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SWC5090 Login"
        Me.TopMost = True
        Me.PNL_Retry.ResumeLayout(False)
        Me.PNL_Retry.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CB_ShowPassword As System.Windows.Forms.CheckBox
    Friend WithEvents TXT_PWD As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_USER As System.Windows.Forms.ComboBox
    Friend WithEvents PNL_Retry As System.Windows.Forms.Panel
    Friend WithEvents LBL_TIME As System.Windows.Forms.Label
    Friend WithEvents LBL_TIME_2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BTN_EXIT As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
