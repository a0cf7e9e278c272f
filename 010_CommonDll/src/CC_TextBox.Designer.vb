<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CC_TextBox
    Inherits System.Windows.Forms.UserControl

    'UserControl1 esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.LB_Label = New System.Windows.Forms.Label()
        Me.TX_Text = New System.Windows.Forms.TextBox()
        Me.LB_Color = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LB_Label
        '
        Me.LB_Label.Location = New System.Drawing.Point(15, 0)
        Me.LB_Label.Name = "LB_Label"
        Me.LB_Label.Size = New System.Drawing.Size(140, 20)
        Me.LB_Label.TabIndex = 1
        Me.LB_Label.Text = "Label1"
        Me.LB_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TX_Text
        '
        Me.TX_Text.BackColor = System.Drawing.Color.White
        Me.TX_Text.Location = New System.Drawing.Point(160, 0)
        Me.TX_Text.Name = "TX_Text"
        Me.TX_Text.Size = New System.Drawing.Size(80, 20)
        Me.TX_Text.TabIndex = 0
        Me.TX_Text.Text = "xxx"
        '
        'LB_Color
        '
        Me.LB_Color.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LB_Color.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Color.Location = New System.Drawing.Point(0, 0)
        Me.LB_Color.Name = "LB_Color"
        Me.LB_Color.Size = New System.Drawing.Size(10, 20)
        Me.LB_Color.TabIndex = 2
        '
        'CC_TextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LB_Color)
        Me.Controls.Add(Me.TX_Text)
        Me.Controls.Add(Me.LB_Label)
        Me.Name = "CC_TextBox"
        Me.Size = New System.Drawing.Size(243, 22)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB_Label As System.Windows.Forms.Label
    Friend WithEvents TX_Text As System.Windows.Forms.TextBox
    Friend WithEvents LB_Color As System.Windows.Forms.Label

End Class
