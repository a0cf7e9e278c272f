<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpdates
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LB_CurrentVersion = New System.Windows.Forms.Label()
        Me.LB_AvaliableVersion = New System.Windows.Forms.Label()
        Me.TX_CurrentVersion = New System.Windows.Forms.Label()
        Me.TX_AvaliableVersion = New System.Windows.Forms.Label()
        Me.TX_Download = New System.Windows.Forms.Label()
        Me.BT_Download = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.BT_Exit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB_CurrentVersion
        '
        Me.LB_CurrentVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_CurrentVersion.Location = New System.Drawing.Point(10, 20)
        Me.LB_CurrentVersion.Name = "LB_CurrentVersion"
        Me.LB_CurrentVersion.Size = New System.Drawing.Size(140, 20)
        Me.LB_CurrentVersion.TabIndex = 0
        Me.LB_CurrentVersion.Text = "Running Version"
        Me.LB_CurrentVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_AvaliableVersion
        '
        Me.LB_AvaliableVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_AvaliableVersion.Location = New System.Drawing.Point(10, 45)
        Me.LB_AvaliableVersion.Name = "LB_AvaliableVersion"
        Me.LB_AvaliableVersion.Size = New System.Drawing.Size(135, 20)
        Me.LB_AvaliableVersion.TabIndex = 1
        Me.LB_AvaliableVersion.Text = "Last Released Version"
        Me.LB_AvaliableVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TX_CurrentVersion
        '
        Me.TX_CurrentVersion.BackColor = System.Drawing.SystemColors.Window
        Me.TX_CurrentVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TX_CurrentVersion.Location = New System.Drawing.Point(155, 20)
        Me.TX_CurrentVersion.Name = "TX_CurrentVersion"
        Me.TX_CurrentVersion.Size = New System.Drawing.Size(90, 20)
        Me.TX_CurrentVersion.TabIndex = 2
        Me.TX_CurrentVersion.Text = "---"
        Me.TX_CurrentVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TX_AvaliableVersion
        '
        Me.TX_AvaliableVersion.BackColor = System.Drawing.SystemColors.Window
        Me.TX_AvaliableVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TX_AvaliableVersion.Location = New System.Drawing.Point(155, 45)
        Me.TX_AvaliableVersion.Name = "TX_AvaliableVersion"
        Me.TX_AvaliableVersion.Size = New System.Drawing.Size(90, 20)
        Me.TX_AvaliableVersion.TabIndex = 3
        Me.TX_AvaliableVersion.Text = "---"
        Me.TX_AvaliableVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TX_Download
        '
        Me.TX_Download.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TX_Download.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Download.Location = New System.Drawing.Point(5, 75)
        Me.TX_Download.Name = "TX_Download"
        Me.TX_Download.Size = New System.Drawing.Size(245, 79)
        Me.TX_Download.TabIndex = 4
        Me.TX_Download.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_Download
        '
        Me.BT_Download.Enabled = False
        Me.BT_Download.Location = New System.Drawing.Point(20, 161)
        Me.BT_Download.Name = "BT_Download"
        Me.BT_Download.Size = New System.Drawing.Size(100, 25)
        Me.BT_Download.TabIndex = 5
        Me.BT_Download.Text = "Update"
        Me.BT_Download.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'Timer2
        '
        Me.Timer2.Interval = 50
        '
        'BT_Exit
        '
        Me.BT_Exit.Location = New System.Drawing.Point(135, 161)
        Me.BT_Exit.Name = "BT_Exit"
        Me.BT_Exit.Size = New System.Drawing.Size(100, 25)
        Me.BT_Exit.TabIndex = 6
        Me.BT_Exit.Text = "Exit"
        Me.BT_Exit.UseVisualStyleBackColor = True
        '
        'FormUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 196)
        Me.Controls.Add(Me.BT_Exit)
        Me.Controls.Add(Me.BT_Download)
        Me.Controls.Add(Me.TX_Download)
        Me.Controls.Add(Me.TX_AvaliableVersion)
        Me.Controls.Add(Me.TX_CurrentVersion)
        Me.Controls.Add(Me.LB_AvaliableVersion)
        Me.Controls.Add(Me.LB_CurrentVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(270, 235)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(270, 235)
        Me.Name = "FormUpdates"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Manager"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LB_CurrentVersion As System.Windows.Forms.Label
    Friend WithEvents LB_AvaliableVersion As System.Windows.Forms.Label
    Friend WithEvents TX_CurrentVersion As System.Windows.Forms.Label
    Friend WithEvents TX_AvaliableVersion As System.Windows.Forms.Label
    Friend WithEvents TX_Download As System.Windows.Forms.Label
    Friend WithEvents BT_Download As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents BT_Exit As System.Windows.Forms.Button
End Class
