<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calibration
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
        Me.lbl_Calibration = New System.Windows.Forms.Label()
        Me.txt_Calibration = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Calibration
        '
        Me.lbl_Calibration.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbl_Calibration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Calibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Calibration.Location = New System.Drawing.Point(5, 9)
        Me.lbl_Calibration.Name = "lbl_Calibration"
        Me.lbl_Calibration.Size = New System.Drawing.Size(270, 76)
        Me.lbl_Calibration.TabIndex = 0
        '
        'txt_Calibration
        '
        Me.txt_Calibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Calibration.Location = New System.Drawing.Point(90, 111)
        Me.txt_Calibration.MaxLength = 5
        Me.txt_Calibration.Name = "txt_Calibration"
        Me.txt_Calibration.Size = New System.Drawing.Size(100, 22)
        Me.txt_Calibration.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(90, 159)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 22)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Calibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(281, 194)
        Me.Controls.Add(Me.txt_Calibration)
        Me.Controls.Add(Me.lbl_Calibration)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Calibration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Out Calibration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Calibration As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents txt_Calibration As System.Windows.Forms.TextBox
End Class
