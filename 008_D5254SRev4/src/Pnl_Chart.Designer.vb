<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Chart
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
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.BT_ChartCfg = New System.Windows.Forms.Button()
        Me.GB_GRAPH = New System.Windows.Forms.GroupBox()
        Me.RB_Input = New System.Windows.Forms.RadioButton()
        Me.RB_Output = New System.Windows.Forms.RadioButton()
        Me.Chart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GB_GRAPH.SuspendLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BT_ChartCfg
        '
        Me.BT_ChartCfg.Location = New System.Drawing.Point(232, 9)
        Me.BT_ChartCfg.Name = "BT_ChartCfg"
        Me.BT_ChartCfg.Size = New System.Drawing.Size(75, 35)
        Me.BT_ChartCfg.TabIndex = 7
        Me.BT_ChartCfg.Text = "Chart settings"
        Me.BT_ChartCfg.UseVisualStyleBackColor = True
        '
        'GB_GRAPH
        '
        Me.GB_GRAPH.Controls.Add(Me.RB_Input)
        Me.GB_GRAPH.Controls.Add(Me.RB_Output)
        Me.GB_GRAPH.Location = New System.Drawing.Point(15, 3)
        Me.GB_GRAPH.Name = "GB_GRAPH"
        Me.GB_GRAPH.Size = New System.Drawing.Size(200, 40)
        Me.GB_GRAPH.TabIndex = 6
        Me.GB_GRAPH.TabStop = False
        Me.GB_GRAPH.Text = "Monitoring values"
        '
        'RB_Input
        '
        Me.RB_Input.AutoSize = True
        Me.RB_Input.Checked = True
        Me.RB_Input.Location = New System.Drawing.Point(25, 15)
        Me.RB_Input.Name = "RB_Input"
        Me.RB_Input.Size = New System.Drawing.Size(58, 17)
        Me.RB_Input.TabIndex = 1
        Me.RB_Input.TabStop = True
        Me.RB_Input.Text = "INPUT"
        Me.RB_Input.UseVisualStyleBackColor = True
        '
        'RB_Output
        '
        Me.RB_Output.AutoSize = True
        Me.RB_Output.Location = New System.Drawing.Point(105, 15)
        Me.RB_Output.Name = "RB_Output"
        Me.RB_Output.Size = New System.Drawing.Size(70, 17)
        Me.RB_Output.TabIndex = 2
        Me.RB_Output.Text = "OUTPUT"
        Me.RB_Output.UseVisualStyleBackColor = True
        '
        'Chart
        '
        Me.Chart.BackColor = System.Drawing.Color.Transparent
        ChartArea2.Name = "ChartArea1"
        Me.Chart.ChartAreas.Add(ChartArea2)
        Me.Chart.Dock = System.Windows.Forms.DockStyle.Bottom
        Legend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Legend2.Position.Auto = False
        Legend2.Position.Height = 7.0!
        Legend2.Position.Width = 25.0!
        Legend2.Position.X = 75.0!
        Legend2.Position.Y = 2.8!
        Me.Chart.Legends.Add(Legend2)
        Me.Chart.Location = New System.Drawing.Point(0, 45)
        Me.Chart.Margin = New System.Windows.Forms.Padding(1)
        Me.Chart.Name = "Chart"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.Chart.Series.Add(Series2)
        Me.Chart.Size = New System.Drawing.Size(772, 365)
        Me.Chart.TabIndex = 8
        Me.Chart.Text = "Chart1"
        Title2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Title1"
        Title2.Text = "Title"
        Me.Chart.Titles.Add(Title2)
        '
        'Pnl_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Chart)
        Me.Controls.Add(Me.BT_ChartCfg)
        Me.Controls.Add(Me.GB_GRAPH)
        Me.MaximumSize = New System.Drawing.Size(772, 410)
        Me.MinimumSize = New System.Drawing.Size(772, 410)
        Me.Name = "Pnl_Chart"
        Me.Size = New System.Drawing.Size(772, 410)
        Me.GB_GRAPH.ResumeLayout(False)
        Me.GB_GRAPH.PerformLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BT_ChartCfg As System.Windows.Forms.Button
    Private WithEvents GB_GRAPH As System.Windows.Forms.GroupBox
    Private WithEvents RB_Input As System.Windows.Forms.RadioButton
    Private WithEvents RB_Output As System.Windows.Forms.RadioButton
    Private WithEvents Chart As System.Windows.Forms.DataVisualization.Charting.Chart

End Class
