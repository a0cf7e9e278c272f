<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Chart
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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.Chart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.RB_IN1 = New System.Windows.Forms.RadioButton()
        Me.RB_OUT1 = New System.Windows.Forms.RadioButton()
        Me.BT_ChartCfg = New System.Windows.Forms.Button()
        Me.RB_IN3 = New System.Windows.Forms.RadioButton()
        Me.RB_IN2 = New System.Windows.Forms.RadioButton()
        Me.RB_IN4 = New System.Windows.Forms.RadioButton()
        Me.GB_Input = New System.Windows.Forms.GroupBox()
        Me.RB_OUT4 = New System.Windows.Forms.RadioButton()
        Me.RB_OUT3 = New System.Windows.Forms.RadioButton()
        Me.RB_OUT2 = New System.Windows.Forms.RadioButton()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_Input.SuspendLayout()
        Me.SuspendLayout()
        '
        'Chart
        '
        Me.Chart.BackColor = System.Drawing.Color.Transparent
        ChartArea1.Name = "ChartArea1"
        Me.Chart.ChartAreas.Add(ChartArea1)
        Legend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Legend1.Position.Auto = False
        Legend1.Position.Height = 7.0!
        Legend1.Position.Width = 25.0!
        Legend1.Position.X = 75.0!
        Legend1.Position.Y = 2.8!
        Me.Chart.Legends.Add(Legend1)
        Me.Chart.Location = New System.Drawing.Point(120, 0)
        Me.Chart.Margin = New System.Windows.Forms.Padding(1)
        Me.Chart.Name = "Chart"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart.Series.Add(Series1)
        Me.Chart.Size = New System.Drawing.Size(640, 352)
        Me.Chart.TabIndex = 0
        Me.Chart.Text = "Chart1"
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Title1"
        Title1.Text = "Title"
        Me.Chart.Titles.Add(Title1)
        '
        'RB_IN1
        '
        Me.RB_IN1.AutoSize = True
        Me.RB_IN1.Checked = True
        Me.RB_IN1.Location = New System.Drawing.Point(6, 13)
        Me.RB_IN1.Name = "RB_IN1"
        Me.RB_IN1.Size = New System.Drawing.Size(67, 17)
        Me.RB_IN1.TabIndex = 1
        Me.RB_IN1.TabStop = True
        Me.RB_IN1.Text = "Input    1"
        Me.RB_IN1.UseVisualStyleBackColor = True
        '
        'RB_OUT1
        '
        Me.RB_OUT1.AutoSize = True
        Me.RB_OUT1.Location = New System.Drawing.Point(6, 97)
        Me.RB_OUT1.Name = "RB_OUT1"
        Me.RB_OUT1.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT1.TabIndex = 2
        Me.RB_OUT1.Text = "Output 1"
        Me.RB_OUT1.UseVisualStyleBackColor = True
        '
        'BT_ChartCfg
        '
        Me.BT_ChartCfg.Location = New System.Drawing.Point(5, 190)
        Me.BT_ChartCfg.Name = "BT_ChartCfg"
        Me.BT_ChartCfg.Size = New System.Drawing.Size(111, 26)
        Me.BT_ChartCfg.TabIndex = 5
        Me.BT_ChartCfg.Text = "Chart settings"
        Me.BT_ChartCfg.UseVisualStyleBackColor = True
        '
        'RB_IN3
        '
        Me.RB_IN3.AutoSize = True
        Me.RB_IN3.Location = New System.Drawing.Point(6, 55)
        Me.RB_IN3.Name = "RB_IN3"
        Me.RB_IN3.Size = New System.Drawing.Size(67, 17)
        Me.RB_IN3.TabIndex = 3
        Me.RB_IN3.Text = "Input    3"
        Me.RB_IN3.UseVisualStyleBackColor = True
        '
        'RB_IN2
        '
        Me.RB_IN2.AutoSize = True
        Me.RB_IN2.Location = New System.Drawing.Point(6, 34)
        Me.RB_IN2.Name = "RB_IN2"
        Me.RB_IN2.Size = New System.Drawing.Size(67, 17)
        Me.RB_IN2.TabIndex = 4
        Me.RB_IN2.Text = "Input    2"
        Me.RB_IN2.UseVisualStyleBackColor = True
        '
        'RB_IN4
        '
        Me.RB_IN4.AutoSize = True
        Me.RB_IN4.Location = New System.Drawing.Point(6, 76)
        Me.RB_IN4.Name = "RB_IN4"
        Me.RB_IN4.Size = New System.Drawing.Size(67, 17)
        Me.RB_IN4.TabIndex = 5
        Me.RB_IN4.Text = "Input    4"
        Me.RB_IN4.UseVisualStyleBackColor = True
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.RB_OUT4)
        Me.GB_Input.Controls.Add(Me.RB_OUT3)
        Me.GB_Input.Controls.Add(Me.RB_OUT2)
        Me.GB_Input.Controls.Add(Me.RB_OUT1)
        Me.GB_Input.Controls.Add(Me.RB_IN4)
        Me.GB_Input.Controls.Add(Me.RB_IN1)
        Me.GB_Input.Controls.Add(Me.RB_IN3)
        Me.GB_Input.Controls.Add(Me.RB_IN2)
        Me.GB_Input.Location = New System.Drawing.Point(5, 3)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(111, 181)
        Me.GB_Input.TabIndex = 6
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Monitored values"
        '
        'RB_OUT4
        '
        Me.RB_OUT4.AutoSize = True
        Me.RB_OUT4.Location = New System.Drawing.Point(6, 160)
        Me.RB_OUT4.Name = "RB_OUT4"
        Me.RB_OUT4.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT4.TabIndex = 9
        Me.RB_OUT4.Text = "Output 4"
        Me.RB_OUT4.UseVisualStyleBackColor = True
        '
        'RB_OUT3
        '
        Me.RB_OUT3.AutoSize = True
        Me.RB_OUT3.Location = New System.Drawing.Point(6, 139)
        Me.RB_OUT3.Name = "RB_OUT3"
        Me.RB_OUT3.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT3.TabIndex = 8
        Me.RB_OUT3.Text = "Output 3"
        Me.RB_OUT3.UseVisualStyleBackColor = True
        '
        'RB_OUT2
        '
        Me.RB_OUT2.AutoSize = True
        Me.RB_OUT2.Location = New System.Drawing.Point(6, 118)
        Me.RB_OUT2.Name = "RB_OUT2"
        Me.RB_OUT2.Size = New System.Drawing.Size(66, 17)
        Me.RB_OUT2.TabIndex = 7
        Me.RB_OUT2.Text = "Output 2"
        Me.RB_OUT2.UseVisualStyleBackColor = True
        '
        'Pnl_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Input)
        Me.Controls.Add(Me.BT_ChartCfg)
        Me.Controls.Add(Me.Chart)
        Me.Name = "Pnl_Chart"
        Me.Size = New System.Drawing.Size(760, 380)
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Input.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Chart As System.Windows.Forms.DataVisualization.Charting.Chart
    Private WithEvents RB_IN1 As System.Windows.Forms.RadioButton
    Private WithEvents RB_OUT1 As System.Windows.Forms.RadioButton
    Public WithEvents BT_ChartCfg As System.Windows.Forms.Button
    Private WithEvents RB_IN4 As System.Windows.Forms.RadioButton
    Private WithEvents RB_IN2 As System.Windows.Forms.RadioButton
    Private WithEvents RB_IN3 As System.Windows.Forms.RadioButton
    Friend WithEvents GB_Input As System.Windows.Forms.GroupBox
    Private WithEvents RB_OUT4 As System.Windows.Forms.RadioButton
    Private WithEvents RB_OUT3 As System.Windows.Forms.RadioButton
    Private WithEvents RB_OUT2 As System.Windows.Forms.RadioButton

End Class
