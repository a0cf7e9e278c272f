<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DBox_collaudo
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
        Me.LB_Current = New System.Windows.Forms.Label()
        Me.TXT_Current = New System.Windows.Forms.TextBox()
        Me.LB_mA = New System.Windows.Forms.Label()
        Me.LB_V = New System.Windows.Forms.Label()
        Me.TXT_Voltage = New System.Windows.Forms.TextBox()
        Me.LB_Voltage = New System.Windows.Forms.Label()
        Me.GB_Current = New System.Windows.Forms.GroupBox()
        Me.GB_Voltage = New System.Windows.Forms.GroupBox()
        Me.BT_OK = New System.Windows.Forms.Button()
        Me.BT_Cancel = New System.Windows.Forms.Button()
        Me.GB_Current.SuspendLayout()
        Me.GB_Voltage.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB_Current
        '
        Me.LB_Current.AutoSize = True
        Me.LB_Current.Location = New System.Drawing.Point(7, 14)
        Me.LB_Current.Name = "LB_Current"
        Me.LB_Current.Size = New System.Drawing.Size(309, 26)
        Me.LB_Current.TabIndex = 1
        Me.LB_Current.Text = "Inserire il valore di corrente misurato dall'amperometro connesso " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in serie alla decad" & _
            "e reisistiva."
        '
        'TXT_Current
        '
        Me.TXT_Current.Location = New System.Drawing.Point(7, 45)
        Me.TXT_Current.MaxLength = 5
        Me.TXT_Current.Name = "TXT_Current"
        Me.TXT_Current.Size = New System.Drawing.Size(47, 20)
        Me.TXT_Current.TabIndex = 2
        Me.TXT_Current.Text = "0.00"
        '
        'LB_mA
        '
        Me.LB_mA.AutoSize = True
        Me.LB_mA.Location = New System.Drawing.Point(60, 49)
        Me.LB_mA.Name = "LB_mA"
        Me.LB_mA.Size = New System.Drawing.Size(28, 13)
        Me.LB_mA.TabIndex = 3
        Me.LB_mA.Text = "[mA]"
        '
        'LB_V
        '
        Me.LB_V.AutoSize = True
        Me.LB_V.Location = New System.Drawing.Point(59, 37)
        Me.LB_V.Name = "LB_V"
        Me.LB_V.Size = New System.Drawing.Size(20, 13)
        Me.LB_V.TabIndex = 6
        Me.LB_V.Text = "[V]"
        '
        'TXT_Voltage
        '
        Me.TXT_Voltage.Location = New System.Drawing.Point(6, 34)
        Me.TXT_Voltage.MaxLength = 5
        Me.TXT_Voltage.Name = "TXT_Voltage"
        Me.TXT_Voltage.Size = New System.Drawing.Size(47, 20)
        Me.TXT_Voltage.TabIndex = 5
        Me.TXT_Voltage.Text = "0.00"
        '
        'LB_Voltage
        '
        Me.LB_Voltage.AutoSize = True
        Me.LB_Voltage.Location = New System.Drawing.Point(6, 16)
        Me.LB_Voltage.Name = "LB_Voltage"
        Me.LB_Voltage.Size = New System.Drawing.Size(246, 13)
        Me.LB_Voltage.TabIndex = 4
        Me.LB_Voltage.Text = "Inserire il valore di tensione misurato dal multimetro."
        '
        'GB_Current
        '
        Me.GB_Current.Controls.Add(Me.LB_Current)
        Me.GB_Current.Controls.Add(Me.TXT_Current)
        Me.GB_Current.Controls.Add(Me.LB_mA)
        Me.GB_Current.Location = New System.Drawing.Point(3, -5)
        Me.GB_Current.Name = "GB_Current"
        Me.GB_Current.Size = New System.Drawing.Size(352, 69)
        Me.GB_Current.TabIndex = 7
        Me.GB_Current.TabStop = False
        Me.GB_Current.Visible = False
        '
        'GB_Voltage
        '
        Me.GB_Voltage.Controls.Add(Me.LB_Voltage)
        Me.GB_Voltage.Controls.Add(Me.TXT_Voltage)
        Me.GB_Voltage.Controls.Add(Me.LB_V)
        Me.GB_Voltage.Location = New System.Drawing.Point(3, 72)
        Me.GB_Voltage.Name = "GB_Voltage"
        Me.GB_Voltage.Size = New System.Drawing.Size(352, 69)
        Me.GB_Voltage.TabIndex = 8
        Me.GB_Voltage.TabStop = False
        Me.GB_Voltage.Visible = False
        '
        'BT_OK
        '
        Me.BT_OK.Location = New System.Drawing.Point(101, 157)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(75, 23)
        Me.BT_OK.TabIndex = 9
        Me.BT_OK.Text = "OK"
        Me.BT_OK.UseVisualStyleBackColor = True
        '
        'BT_Cancel
        '
        Me.BT_Cancel.Location = New System.Drawing.Point(182, 157)
        Me.BT_Cancel.Name = "BT_Cancel"
        Me.BT_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.BT_Cancel.TabIndex = 10
        Me.BT_Cancel.Text = "Cancel"
        Me.BT_Cancel.UseVisualStyleBackColor = True
        '
        'DBox_collaudo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 202)
        Me.ControlBox = False
        Me.Controls.Add(Me.BT_Cancel)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.GB_Voltage)
        Me.Controls.Add(Me.GB_Current)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(375, 240)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(375, 240)
        Me.Name = "DBox_collaudo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GalleVel S.r.l. -D5240T."
        Me.GB_Current.ResumeLayout(False)
        Me.GB_Current.PerformLayout()
        Me.GB_Voltage.ResumeLayout(False)
        Me.GB_Voltage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LB_Current As System.Windows.Forms.Label
    Friend WithEvents TXT_Current As System.Windows.Forms.TextBox
    Friend WithEvents LB_mA As System.Windows.Forms.Label
    Friend WithEvents LB_V As System.Windows.Forms.Label
    Friend WithEvents TXT_Voltage As System.Windows.Forms.TextBox
    Friend WithEvents LB_Voltage As System.Windows.Forms.Label
    Friend WithEvents GB_Current As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Voltage As System.Windows.Forms.GroupBox
    Friend WithEvents BT_OK As System.Windows.Forms.Button
    Friend WithEvents BT_Cancel As System.Windows.Forms.Button
End Class
