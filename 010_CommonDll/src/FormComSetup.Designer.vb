<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormComSetup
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
        Me.components = New System.ComponentModel.Container()
        Me.ComboComs = New System.Windows.Forms.ComboBox()
        Me.TestSerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.BT_Test = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.GR_Com = New System.Windows.Forms.GroupBox()
        Me.GR_Buttons = New System.Windows.Forms.GroupBox()
        Me.GR_Com.SuspendLayout()
        Me.GR_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboComs
        '
        Me.ComboComs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboComs.FormattingEnabled = True
        Me.ComboComs.Location = New System.Drawing.Point(15, 20)
        Me.ComboComs.Name = "ComboComs"
        Me.ComboComs.Size = New System.Drawing.Size(155, 21)
        Me.ComboComs.TabIndex = 2
        '
        'BT_Test
        '
        Me.BT_Test.Enabled = False
        Me.BT_Test.Location = New System.Drawing.Point(15, 50)
        Me.BT_Test.Name = "BT_Test"
        Me.BT_Test.Size = New System.Drawing.Size(155, 25)
        Me.BT_Test.TabIndex = 3
        Me.BT_Test.Text = "---"
        Me.BT_Test.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(15, 60)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(155, 30)
        Me.ButtonExit.TabIndex = 5
        Me.ButtonExit.Text = "Exit without changes"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(15, 20)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(155, 30)
        Me.ButtonOk.TabIndex = 4
        Me.ButtonOk.Text = "Update Com Port && Exit"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'GR_Com
        '
        Me.GR_Com.Controls.Add(Me.ComboComs)
        Me.GR_Com.Controls.Add(Me.BT_Test)
        Me.GR_Com.Location = New System.Drawing.Point(10, 10)
        Me.GR_Com.Name = "GR_Com"
        Me.GR_Com.Size = New System.Drawing.Size(185, 90)
        Me.GR_Com.TabIndex = 0
        Me.GR_Com.TabStop = False
        '
        'GR_Buttons
        '
        Me.GR_Buttons.Controls.Add(Me.ButtonOk)
        Me.GR_Buttons.Controls.Add(Me.ButtonExit)
        Me.GR_Buttons.Location = New System.Drawing.Point(10, 105)
        Me.GR_Buttons.Name = "GR_Buttons"
        Me.GR_Buttons.Size = New System.Drawing.Size(185, 105)
        Me.GR_Buttons.TabIndex = 1
        Me.GR_Buttons.TabStop = False
        '
        'FormComSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(204, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.GR_Buttons)
        Me.Controls.Add(Me.GR_Com)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormComSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "COM Port Setup"
        Me.GR_Com.ResumeLayout(False)
        Me.GR_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TestSerialPort As System.IO.Ports.SerialPort
    Friend WithEvents BT_Test As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents GR_Com As System.Windows.Forms.GroupBox
    Friend WithEvents GR_Buttons As System.Windows.Forms.GroupBox
    Public WithEvents ComboComs As System.Windows.Forms.ComboBox
End Class
