<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Chart_settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TXT_Y_MINOR_GRID = New System.Windows.Forms.TextBox()
        Me.TXT_Y_MAJOR_GRID = New System.Windows.Forms.TextBox()
        Me.TXT_Y_LOWER_LIMIT = New System.Windows.Forms.TextBox()
        Me.TXT_Y_UPPER_LIMIT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Default_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TXT_Y_MINOR_GRID
        '
        Me.TXT_Y_MINOR_GRID.Location = New System.Drawing.Point(78, 30)
        Me.TXT_Y_MINOR_GRID.MaxLength = 6
        Me.TXT_Y_MINOR_GRID.Name = "TXT_Y_MINOR_GRID"
        Me.TXT_Y_MINOR_GRID.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Y_MINOR_GRID.TabIndex = 21
        '
        'TXT_Y_MAJOR_GRID
        '
        Me.TXT_Y_MAJOR_GRID.Location = New System.Drawing.Point(226, 30)
        Me.TXT_Y_MAJOR_GRID.MaxLength = 6
        Me.TXT_Y_MAJOR_GRID.Name = "TXT_Y_MAJOR_GRID"
        Me.TXT_Y_MAJOR_GRID.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Y_MAJOR_GRID.TabIndex = 20
        '
        'TXT_Y_LOWER_LIMIT
        '
        Me.TXT_Y_LOWER_LIMIT.Location = New System.Drawing.Point(78, 5)
        Me.TXT_Y_LOWER_LIMIT.MaxLength = 6
        Me.TXT_Y_LOWER_LIMIT.Name = "TXT_Y_LOWER_LIMIT"
        Me.TXT_Y_LOWER_LIMIT.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Y_LOWER_LIMIT.TabIndex = 19
        '
        'TXT_Y_UPPER_LIMIT
        '
        Me.TXT_Y_UPPER_LIMIT.Location = New System.Drawing.Point(226, 5)
        Me.TXT_Y_UPPER_LIMIT.MaxLength = 6
        Me.TXT_Y_UPPER_LIMIT.Name = "TXT_Y_UPPER_LIMIT"
        Me.TXT_Y_UPPER_LIMIT.Size = New System.Drawing.Size(60, 20)
        Me.TXT_Y_UPPER_LIMIT.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Y minor grid :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(151, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Y major grid :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Y lower limit :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(151, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Y upper limit :"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Default_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 65)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(281, 29)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(96, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(87, 23)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(87, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Default_Button
        '
        Me.Default_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Default_Button.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.Default_Button.Location = New System.Drawing.Point(189, 3)
        Me.Default_Button.Name = "Default_Button"
        Me.Default_Button.Size = New System.Drawing.Size(88, 23)
        Me.Default_Button.TabIndex = 1
        Me.Default_Button.Text = "Default settings"
        '
        'Chart_settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(288, 99)
        Me.Controls.Add(Me.TXT_Y_MINOR_GRID)
        Me.Controls.Add(Me.TXT_Y_MAJOR_GRID)
        Me.Controls.Add(Me.TXT_Y_LOWER_LIMIT)
        Me.Controls.Add(Me.TXT_Y_UPPER_LIMIT)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(304, 137)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(304, 137)
        Me.Name = "Chart_settings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setting parameters"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TXT_Y_MINOR_GRID As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Y_MAJOR_GRID As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Y_LOWER_LIMIT As System.Windows.Forms.TextBox
    Friend WithEvents TXT_Y_UPPER_LIMIT As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Default_Button As System.Windows.Forms.Button

End Class
