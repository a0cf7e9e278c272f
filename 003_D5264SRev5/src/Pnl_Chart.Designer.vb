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
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.Chart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.RB_Input = New System.Windows.Forms.RadioButton()
        Me.RB_Output = New System.Windows.Forms.RadioButton()
        Me.GB_GRAPH = New System.Windows.Forms.GroupBox()
        Me.BT_ChartCfg = New System.Windows.Forms.Button()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_GRAPH.SuspendLayout()
        Me.SuspendLayout()
        '
        'Chart
        '
        Me.Chart.BackColor = System.Drawing.Color.Transparent
        ChartArea3.Name = "ChartArea1"
        Me.Chart.ChartAreas.Add(ChartArea3)
        Legend3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend3.IsTextAutoFit = False
        Legend3.Name = "Legend1"
        Legend3.Position.Auto = False
        Legend3.Position.Height = 7.0!
        Legend3.Position.Width = 25.0!
        Legend3.Position.X = 75.0!
        Legend3.Position.Y = 2.8!
        Me.Chart.Legends.Add(Legend3)
        Me.Chart.Location = New System.Drawing.Point(0, 42)
        Me.Chart.Margin = New System.Windows.Forms.Padding(1)
        Me.Chart.Name = "Chart"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.Chart.Series.Add(Series3)
        Me.Chart.Size = New System.Drawing.Size(772, 352)
        Me.Chart.TabIndex = 0
        Me.Chart.Text = "Chart1"
        Title3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.Name = "Title1"
        Title3.Text = "Title"
        Me.Chart.Titles.Add(Title3)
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
        'GB_GRAPH
        '
        Me.GB_GRAPH.Controls.Add(Me.RB_Input)
        Me.GB_GRAPH.Controls.Add(Me.RB_Output)
        Me.GB_GRAPH.Location = New System.Drawing.Point(5, 0)
        Me.GB_GRAPH.Name = "GB_GRAPH"
        Me.GB_GRAPH.Size = New System.Drawing.Size(200, 40)
        Me.GB_GRAPH.TabIndex = 3
        Me.GB_GRAPH.TabStop = False
        Me.GB_GRAPH.Text = "Monitoring values"
        '
        'BT_ChartCfg
        '
        Me.BT_ChartCfg.Location = New System.Drawing.Point(210, 3)
        Me.BT_ChartCfg.Name = "BT_ChartCfg"
        Me.BT_ChartCfg.Size = New System.Drawing.Size(75, 35)
        Me.BT_ChartCfg.TabIndex = 4
        Me.BT_ChartCfg.Text = "Chart settings"
        Me.BT_ChartCfg.UseVisualStyleBackColor = True
        '
        'Pnl_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BT_ChartCfg)
        Me.Controls.Add(Me.GB_GRAPH)
        Me.Controls.Add(Me.Chart)
        Me.Name = "Pnl_Chart"
        Me.Size = New System.Drawing.Size(772, 405)
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_GRAPH.ResumeLayout(False)
        Me.GB_GRAPH.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Chart As System.Windows.Forms.DataVisualization.Charting.Chart
    Private WithEvents RB_Input As System.Windows.Forms.RadioButton
    Private WithEvents RB_Output As System.Windows.Forms.RadioButton
    Private WithEvents GB_GRAPH As System.Windows.Forms.GroupBox
    Public WithEvents BT_ChartCfg As System.Windows.Forms.Button

End Class
