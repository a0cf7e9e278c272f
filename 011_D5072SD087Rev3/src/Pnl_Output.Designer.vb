<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Output
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Può essere modificata in Progettazione WIndows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GB_Output = New System.Windows.Forms.GroupBox
        Me.Pnl_Faults = New D5072SD_087_Rev3.Pnl_Faults
        Me.Pnl_IntegrationSpeed = New D5072SD_087_Rev3.Pnl_IntegrationSpeed
        Me.GB_Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Output
        '
        Me.GB_Output.Controls.Add(Me.Pnl_Faults)
        Me.GB_Output.Controls.Add(Me.Pnl_IntegrationSpeed)
        Me.GB_Output.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Output.Location = New System.Drawing.Point(0, 0)
        Me.GB_Output.MaximumSize = New System.Drawing.Size(325, 160)
        Me.GB_Output.MinimumSize = New System.Drawing.Size(325, 160)
        Me.GB_Output.Name = "GB_Output"
        Me.GB_Output.Size = New System.Drawing.Size(325, 160)
        Me.GB_Output.TabIndex = 40
        Me.GB_Output.TabStop = False
        Me.GB_Output.Text = "Output"
        '
        'Pnl_Faults
        '
        Me.Pnl_Faults._FaultMask = 0
        Me.Pnl_Faults._OutputFunction = D5072SD_087_Rev3.Pnl_Faults.ChannelEnum.Ch1
        Me.Pnl_Faults._OutputId = Nothing
        Me.Pnl_Faults._Parent = Nothing
        Me.Pnl_Faults.Location = New System.Drawing.Point(27, 63)
        Me.Pnl_Faults.MaximumSize = New System.Drawing.Size(100, 70)
        Me.Pnl_Faults.MinimumSize = New System.Drawing.Size(100, 70)
        Me.Pnl_Faults.Name = "Pnl_Faults"
        Me.Pnl_Faults.Size = New System.Drawing.Size(100, 70)
        Me.Pnl_Faults.TabIndex = 2
        '
        'Pnl_IntegrationSpeed
        '
        Me.Pnl_IntegrationSpeed._IntegrationSpeed = 0
        Me.Pnl_IntegrationSpeed.BackColor = System.Drawing.Color.Transparent
        Me.Pnl_IntegrationSpeed.Location = New System.Drawing.Point(41, 27)
        Me.Pnl_IntegrationSpeed.MaximumSize = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed.MinimumSize = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed.Name = "Pnl_IntegrationSpeed"
        Me.Pnl_IntegrationSpeed.Size = New System.Drawing.Size(180, 30)
        Me.Pnl_IntegrationSpeed.TabIndex = 1
        '
        'Pnl_Output
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Output)
        Me.MaximumSize = New System.Drawing.Size(325, 160)
        Me.MinimumSize = New System.Drawing.Size(325, 160)
        Me.Name = "Pnl_Output"
        Me.Size = New System.Drawing.Size(325, 160)
        Me.GB_Output.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents GB_Output As System.Windows.Forms.GroupBox
    Friend WithEvents Pnl_IntegrationSpeed As D5072SD_087_Rev3.Pnl_IntegrationSpeed
    Public WithEvents Pnl_Faults As D5072SD_087_Rev3.Pnl_Faults
End Class
