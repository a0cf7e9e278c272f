<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Input
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.GB_Input = New System.Windows.Forms.GroupBox()
        Me.LB_CJRefUnit = New System.Windows.Forms.Label()
        Me.TXT_ColdJunctionReference = New System.Windows.Forms.TextBox()
        Me.lbl_Cold_Junction_Temperature_A = New System.Windows.Forms.Label()
        Me.LB_ColdJunctionSource = New System.Windows.Forms.Label()
        Me.CB_ColdJunctionSource = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_InOut_FUNCTION = New System.Windows.Forms.ComboBox()
        Me.LB_Burnout = New System.Windows.Forms.Label()
        Me.CB_BURNOUT = New System.Windows.Forms.ComboBox()
        Me.TXT_Tag = New System.Windows.Forms.TextBox()
        Me.LB_Tag = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Input.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.LB_CJRefUnit)
        Me.GB_Input.Controls.Add(Me.TXT_ColdJunctionReference)
        Me.GB_Input.Controls.Add(Me.lbl_Cold_Junction_Temperature_A)
        Me.GB_Input.Controls.Add(Me.LB_ColdJunctionSource)
        Me.GB_Input.Controls.Add(Me.CB_ColdJunctionSource)
        Me.GB_Input.Controls.Add(Me.Label1)
        Me.GB_Input.Controls.Add(Me.CB_InOut_FUNCTION)
        Me.GB_Input.Controls.Add(Me.LB_Burnout)
        Me.GB_Input.Controls.Add(Me.CB_BURNOUT)
        Me.GB_Input.Controls.Add(Me.TXT_Tag)
        Me.GB_Input.Controls.Add(Me.LB_Tag)
        Me.GB_Input.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Input.Location = New System.Drawing.Point(0, 0)
        Me.GB_Input.MaximumSize = New System.Drawing.Size(325, 180)
        Me.GB_Input.MinimumSize = New System.Drawing.Size(325, 180)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(325, 180)
        Me.GB_Input.TabIndex = 3
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Input"
        '
        'LB_CJRefUnit
        '
        Me.LB_CJRefUnit.AutoSize = True
        Me.LB_CJRefUnit.BackColor = System.Drawing.Color.Transparent
        Me.LB_CJRefUnit.Location = New System.Drawing.Point(122, 117)
        Me.LB_CJRefUnit.Name = "LB_CJRefUnit"
        Me.LB_CJRefUnit.Size = New System.Drawing.Size(24, 13)
        Me.LB_CJRefUnit.TabIndex = 138
        Me.LB_CJRefUnit.Text = "[°C]"
        Me.LB_CJRefUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_ColdJunctionReference
        '
        Me.TXT_ColdJunctionReference.Enabled = False
        Me.TXT_ColdJunctionReference.Location = New System.Drawing.Point(148, 111)
        Me.TXT_ColdJunctionReference.Name = "TXT_ColdJunctionReference"
        Me.TXT_ColdJunctionReference.Size = New System.Drawing.Size(173, 20)
        Me.TXT_ColdJunctionReference.TabIndex = 136
        Me.TXT_ColdJunctionReference.Text = "0.0"
        Me.TXT_ColdJunctionReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Cold_Junction_Temperature_A
        '
        Me.lbl_Cold_Junction_Temperature_A.AutoSize = True
        Me.lbl_Cold_Junction_Temperature_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Cold_Junction_Temperature_A.Location = New System.Drawing.Point(2, 117)
        Me.lbl_Cold_Junction_Temperature_A.Name = "lbl_Cold_Junction_Temperature_A"
        Me.lbl_Cold_Junction_Temperature_A.Size = New System.Drawing.Size(124, 13)
        Me.lbl_Cold_Junction_Temperature_A.TabIndex = 137
        Me.lbl_Cold_Junction_Temperature_A.Text = "Cold Junction Reference"
        '
        'LB_ColdJunctionSource
        '
        Me.LB_ColdJunctionSource.AutoSize = True
        Me.LB_ColdJunctionSource.BackColor = System.Drawing.Color.Transparent
        Me.LB_ColdJunctionSource.Location = New System.Drawing.Point(2, 87)
        Me.LB_ColdJunctionSource.Name = "LB_ColdJunctionSource"
        Me.LB_ColdJunctionSource.Size = New System.Drawing.Size(108, 13)
        Me.LB_ColdJunctionSource.TabIndex = 134
        Me.LB_ColdJunctionSource.Text = "Cold Junction Source"
        '
        'CB_ColdJunctionSource
        '
        Me.CB_ColdJunctionSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ColdJunctionSource.Enabled = False
        Me.CB_ColdJunctionSource.FormattingEnabled = True
        Me.CB_ColdJunctionSource.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_ColdJunctionSource.Items.AddRange(New Object() {"Internal", "Fixed", "Other", "External"})
        Me.CB_ColdJunctionSource.Location = New System.Drawing.Point(148, 81)
        Me.CB_ColdJunctionSource.Name = "CB_ColdJunctionSource"
        Me.CB_ColdJunctionSource.Size = New System.Drawing.Size(173, 21)
        Me.CB_ColdJunctionSource.TabIndex = 135
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(2, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "In\Out function"
        '
        'CB_InOut_FUNCTION
        '
        Me.CB_InOut_FUNCTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_InOut_FUNCTION.FormattingEnabled = True
        Me.CB_InOut_FUNCTION.Items.AddRange(New Object() {"Linear", "Custom"})
        Me.CB_InOut_FUNCTION.Location = New System.Drawing.Point(148, 21)
        Me.CB_InOut_FUNCTION.Name = "CB_InOut_FUNCTION"
        Me.CB_InOut_FUNCTION.Size = New System.Drawing.Size(173, 21)
        Me.CB_InOut_FUNCTION.TabIndex = 132
        '
        'LB_Burnout
        '
        Me.LB_Burnout.AutoSize = True
        Me.LB_Burnout.BackColor = System.Drawing.Color.Transparent
        Me.LB_Burnout.Location = New System.Drawing.Point(2, 57)
        Me.LB_Burnout.Name = "LB_Burnout"
        Me.LB_Burnout.Size = New System.Drawing.Size(44, 13)
        Me.LB_Burnout.TabIndex = 131
        Me.LB_Burnout.Text = "Burnout"
        '
        'CB_BURNOUT
        '
        Me.CB_BURNOUT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_BURNOUT.FormattingEnabled = True
        Me.CB_BURNOUT.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.CB_BURNOUT.Location = New System.Drawing.Point(148, 51)
        Me.CB_BURNOUT.Name = "CB_BURNOUT"
        Me.CB_BURNOUT.Size = New System.Drawing.Size(173, 21)
        Me.CB_BURNOUT.TabIndex = 130
        '
        'TXT_Tag
        '
        Me.TXT_Tag.Location = New System.Drawing.Point(149, 140)
        Me.TXT_Tag.MaxLength = 16
        Me.TXT_Tag.Name = "TXT_Tag"
        Me.TXT_Tag.Size = New System.Drawing.Size(173, 20)
        Me.TXT_Tag.TabIndex = 11
        Me.TXT_Tag.Text = "Channel1"
        '
        'LB_Tag
        '
        Me.LB_Tag.AutoSize = True
        Me.LB_Tag.BackColor = System.Drawing.Color.Transparent
        Me.LB_Tag.Location = New System.Drawing.Point(2, 147)
        Me.LB_Tag.Name = "LB_Tag"
        Me.LB_Tag.Size = New System.Drawing.Size(26, 13)
        Me.LB_Tag.TabIndex = 109
        Me.LB_Tag.Text = "Tag"
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 100
        Me.ToolTip.AutoPopDelay = 5000
        Me.ToolTip.BackColor = System.Drawing.Color.White
        Me.ToolTip.InitialDelay = 100
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 20
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Pnl_Input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Input)
        Me.MaximumSize = New System.Drawing.Size(325, 180)
        Me.MinimumSize = New System.Drawing.Size(325, 180)
        Me.Name = "Pnl_Input"
        Me.Size = New System.Drawing.Size(325, 180)
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Input.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Input As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_Tag As System.Windows.Forms.TextBox
    Friend WithEvents LB_Tag As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LB_Burnout As System.Windows.Forms.Label
    Friend WithEvents CB_BURNOUT As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_InOut_FUNCTION As System.Windows.Forms.ComboBox
    Friend WithEvents LB_CJRefUnit As System.Windows.Forms.Label
    Friend WithEvents TXT_ColdJunctionReference As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Cold_Junction_Temperature_A As System.Windows.Forms.Label
    Friend WithEvents LB_ColdJunctionSource As System.Windows.Forms.Label
    Public WithEvents CB_ColdJunctionSource As System.Windows.Forms.ComboBox

End Class
