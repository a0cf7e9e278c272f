<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReferenceCalib
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lbl_Info = New System.Windows.Forms.Label()
        Me.Lbl_Ref_Weight = New System.Windows.Forms.Label()
        Me.Txt_Reference = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl_Info
        '
        Me.Lbl_Info.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_Info.Name = "Lbl_Info"
        Me.Lbl_Info.Size = New System.Drawing.Size(300, 30)
        Me.Lbl_Info.Text = "Type the value, then press OK."
        '
        'Lbl_Ref_Weight
        '
        Me.Lbl_Ref_Weight.Location = New System.Drawing.Point(12, 48)
        Me.Lbl_Ref_Weight.Name = "Lbl_Ref_Weight"
        Me.Lbl_Ref_Weight.Size = New System.Drawing.Size(170, 20)
        Me.Lbl_Ref_Weight.Text = "Reference :"
        '
        'Txt_Reference
        '
        Me.Txt_Reference.Location = New System.Drawing.Point(190, 45)
        Me.Txt_Reference.Name = "Txt_Reference"
        Me.Txt_Reference.Size = New System.Drawing.Size(120, 20)
        Me.Txt_Reference.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(154, 80)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(235, 80)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "Cancel"
        '
        'ReferenceCalib
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(324, 115)
        Me.Controls.Add(Me.Lbl_Info)
        Me.Controls.Add(Me.Lbl_Ref_Weight)
        Me.Controls.Add(Me.Txt_Reference)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReferenceCalib"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "D5264S Reference"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Lbl_Info As System.Windows.Forms.Label
    Public WithEvents Lbl_Ref_Weight As System.Windows.Forms.Label
    Public WithEvents Txt_Reference As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
