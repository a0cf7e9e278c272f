<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CC_TagTexBox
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
        Me.TX_Tag = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TX_Tag
        '
        Me.TX_Tag.Location = New System.Drawing.Point(55, 30)
        Me.TX_Tag.Name = "TX_Tag"
        Me.TX_Tag.Size = New System.Drawing.Size(50, 20)
        Me.TX_Tag.TabIndex = 0
        '
        'CC_TagTexBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TX_Tag)
        Me.Name = "CC_TagTexBox"
        Me.Size = New System.Drawing.Size(163, 76)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TX_Tag As System.Windows.Forms.TextBox

End Class
