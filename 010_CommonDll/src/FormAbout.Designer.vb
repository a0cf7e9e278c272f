<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbout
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
        Me.lbl_FormAbout = New System.Windows.Forms.Label()
        Me.BT_Ok = New System.Windows.Forms.Button()
        Me.PB_Logo = New System.Windows.Forms.PictureBox()
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_FormAbout
        '
        Me.lbl_FormAbout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_FormAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FormAbout.Location = New System.Drawing.Point(5, 80)
        Me.lbl_FormAbout.Name = "lbl_FormAbout"
        Me.lbl_FormAbout.Size = New System.Drawing.Size(285, 137)
        Me.lbl_FormAbout.TabIndex = 45
        Me.lbl_FormAbout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BT_Ok
        '
        Me.BT_Ok.Location = New System.Drawing.Point(101, 220)
        Me.BT_Ok.Name = "BT_Ok"
        Me.BT_Ok.Size = New System.Drawing.Size(90, 30)
        Me.BT_Ok.TabIndex = 46
        Me.BT_Ok.Text = "OK"
        Me.BT_Ok.UseVisualStyleBackColor = True
        '
        'PB_Logo
        '
        Me.PB_Logo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PB_Logo.Image = My.Resources.Resources.FENDALIO_logo___configurator
        Me.PB_Logo.InitialImage = Nothing
        Me.PB_Logo.Location = New System.Drawing.Point(5, 5)
        Me.PB_Logo.Name = "PB_Logo"
        Me.PB_Logo.Size = New System.Drawing.Size(285, 70)
        Me.PB_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Logo.TabIndex = 44
        Me.PB_Logo.TabStop = False
        '
        'FormAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 260)
        Me.Controls.Add(Me.BT_Ok)
        Me.Controls.Add(Me.lbl_FormAbout)
        Me.Controls.Add(Me.PB_Logo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VALRABEX International s.r.l."
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PB_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_FormAbout As System.Windows.Forms.Label
    Friend WithEvents BT_Ok As System.Windows.Forms.Button
End Class
