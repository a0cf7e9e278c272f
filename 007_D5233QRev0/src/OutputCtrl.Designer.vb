<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputCtrl
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.CB_Condition = New System.Windows.Forms.ComboBox()
        Me.CB_Fault = New System.Windows.Forms.ComboBox()
        Me.CBox_FltRepeater = New System.Windows.Forms.CheckBox()
        Me.CB_OutputFunction = New System.Windows.Forms.ComboBox()
        Me.LBL_Output = New System.Windows.Forms.Label()
        Me.LBL_CumulativeFlt = New System.Windows.Forms.Label()
        Me.CBox4 = New System.Windows.Forms.CheckBox()
        Me.CBox3 = New System.Windows.Forms.CheckBox()
        Me.CBox2 = New System.Windows.Forms.CheckBox()
        Me.CBox1 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(516, 436)
        Me.ShapeContainer1.TabIndex = 159
        Me.ShapeContainer1.TabStop = False
        '
        'CB_Condition
        '
        Me.CB_Condition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Condition.FormattingEnabled = True
        Me.CB_Condition.Items.AddRange(New Object() {"Closed", "Open"})
        Me.CB_Condition.Location = New System.Drawing.Point(400, 3)
        Me.CB_Condition.Name = "CB_Condition"
        Me.CB_Condition.Size = New System.Drawing.Size(55, 21)
        Me.CB_Condition.TabIndex = 131
        '
        'CB_Fault
        '
        Me.CB_Fault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fault.FormattingEnabled = True
        Me.CB_Fault.Items.AddRange(New Object() {"Ignore fault", "Open", "Closed"})
        Me.CB_Fault.Location = New System.Drawing.Point(483, 3)
        Me.CB_Fault.Name = "CB_Fault"
        Me.CB_Fault.Size = New System.Drawing.Size(80, 21)
        Me.CB_Fault.TabIndex = 132
        '
        'CBox_FltRepeater
        '
        Me.CBox_FltRepeater.AutoSize = True
        Me.CBox_FltRepeater.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBox_FltRepeater.Location = New System.Drawing.Point(201, 8)
        Me.CBox_FltRepeater.Name = "CBox_FltRepeater"
        Me.CBox_FltRepeater.Size = New System.Drawing.Size(96, 17)
        Me.CBox_FltRepeater.TabIndex = 120
        Me.CBox_FltRepeater.Text = "Fault Repeater"
        Me.CBox_FltRepeater.UseVisualStyleBackColor = True
        '
        'CB_OutputFunction
        '
        Me.CB_OutputFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OutputFunction.FormattingEnabled = True
        Me.CB_OutputFunction.Items.AddRange(New Object() {"Input 1", "Input 2", "Input 3", "Input 4", "Cumulative fault"})
        Me.CB_OutputFunction.Location = New System.Drawing.Point(56, 3)
        Me.CB_OutputFunction.Name = "CB_OutputFunction"
        Me.CB_OutputFunction.Size = New System.Drawing.Size(105, 21)
        Me.CB_OutputFunction.TabIndex = 121
        '
        'LBL_Output
        '
        Me.LBL_Output.AutoSize = True
        Me.LBL_Output.Location = New System.Drawing.Point(3, 8)
        Me.LBL_Output.Name = "LBL_Output"
        Me.LBL_Output.Size = New System.Drawing.Size(47, 13)
        Me.LBL_Output.TabIndex = 134
        Me.LBL_Output.Text = "Output(i)"
        '
        'LBL_CumulativeFlt
        '
        Me.LBL_CumulativeFlt.AutoSize = True
        Me.LBL_CumulativeFlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CumulativeFlt.Location = New System.Drawing.Point(594, 6)
        Me.LBL_CumulativeFlt.Name = "LBL_CumulativeFlt"
        Me.LBL_CumulativeFlt.Size = New System.Drawing.Size(139, 39)
        Me.LBL_CumulativeFlt.TabIndex = 135
        Me.LBL_CumulativeFlt.Text = "Cumulative fault :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Closed in normal condition." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Open in fau" & _
    "lt condition."
        Me.LBL_CumulativeFlt.Visible = False
        '
        'CBox4
        '
        Me.CBox4.AutoSize = True
        Me.CBox4.Location = New System.Drawing.Point(342, 28)
        Me.CBox4.Name = "CBox4"
        Me.CBox4.Size = New System.Drawing.Size(44, 17)
        Me.CBox4.TabIndex = 139
        Me.CBox4.Tag = "4"
        Me.CBox4.Text = "In 4"
        Me.CBox4.UseVisualStyleBackColor = True
        Me.CBox4.Visible = False
        '
        'CBox3
        '
        Me.CBox3.AutoSize = True
        Me.CBox3.Location = New System.Drawing.Point(295, 28)
        Me.CBox3.Name = "CBox3"
        Me.CBox3.Size = New System.Drawing.Size(44, 17)
        Me.CBox3.TabIndex = 138
        Me.CBox3.Tag = "3"
        Me.CBox3.Text = "In 3"
        Me.CBox3.UseVisualStyleBackColor = True
        Me.CBox3.Visible = False
        '
        'CBox2
        '
        Me.CBox2.AutoSize = True
        Me.CBox2.Location = New System.Drawing.Point(248, 28)
        Me.CBox2.Name = "CBox2"
        Me.CBox2.Size = New System.Drawing.Size(44, 17)
        Me.CBox2.TabIndex = 137
        Me.CBox2.Tag = "2"
        Me.CBox2.Text = "In 2"
        Me.CBox2.UseVisualStyleBackColor = True
        Me.CBox2.Visible = False
        '
        'CBox1
        '
        Me.CBox1.AutoSize = True
        Me.CBox1.Location = New System.Drawing.Point(201, 28)
        Me.CBox1.Name = "CBox1"
        Me.CBox1.Size = New System.Drawing.Size(44, 17)
        Me.CBox1.TabIndex = 136
        Me.CBox1.Tag = "1"
        Me.CBox1.Text = "In 1"
        Me.CBox1.UseVisualStyleBackColor = True
        Me.CBox1.Visible = False
        '
        'OutputCtrl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CBox4)
        Me.Controls.Add(Me.CBox3)
        Me.Controls.Add(Me.CBox2)
        Me.Controls.Add(Me.CBox1)
        Me.Controls.Add(Me.LBL_CumulativeFlt)
        Me.Controls.Add(Me.LBL_Output)
        Me.Controls.Add(Me.CB_Condition)
        Me.Controls.Add(Me.CB_Fault)
        Me.Controls.Add(Me.CBox_FltRepeater)
        Me.Controls.Add(Me.CB_OutputFunction)
        Me.Name = "OutputCtrl"
        Me.Size = New System.Drawing.Size(740, 50)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents CB_Condition As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Fault As System.Windows.Forms.ComboBox
    Friend WithEvents CBox_FltRepeater As System.Windows.Forms.CheckBox
    Friend WithEvents CB_OutputFunction As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_Output As System.Windows.Forms.Label
    Friend WithEvents LBL_CumulativeFlt As System.Windows.Forms.Label
    Friend WithEvents CBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox1 As System.Windows.Forms.CheckBox

End Class
