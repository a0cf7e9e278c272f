<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_Input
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GB_Input = New System.Windows.Forms.GroupBox()
        Me.LBL_Ext_Compensator = New System.Windows.Forms.Label()
        Me.LB_Burnout = New System.Windows.Forms.Label()
        Me.CB_BURNOUT = New System.Windows.Forms.ComboBox()
        Me.CB_ExternalCompensation = New System.Windows.Forms.ComboBox()
        Me.LB_OffsetUnit = New System.Windows.Forms.Label()
        Me.LB_CJRefUnit = New System.Windows.Forms.Label()
        Me.LB_SensorConnection = New System.Windows.Forms.Label()
        Me.TXT_MULTIPLIER = New System.Windows.Forms.TextBox()
        Me.LB_Multiplier = New System.Windows.Forms.Label()
        Me.TXT_CABLE_RESISTANCE = New System.Windows.Forms.TextBox()
        Me.LB_Offest = New System.Windows.Forms.Label()
        Me.TXT_Tag = New System.Windows.Forms.TextBox()
        Me.LB_Tag = New System.Windows.Forms.Label()
        Me.TXT_ColdJunctionReference = New System.Windows.Forms.TextBox()
        Me.CB_SensorConnection = New System.Windows.Forms.ComboBox()
        Me.lbl_Cold_Junction_Temperature_A = New System.Windows.Forms.Label()
        Me.LB_ColdJunctionSource = New System.Windows.Forms.Label()
        Me.CB_ColdJunctionSource = New System.Windows.Forms.ComboBox()
        Me.lbl_Sensor_Type_A = New System.Windows.Forms.Label()
        Me.CB_SensorType = New System.Windows.Forms.ComboBox()
        Me.LB_SensorFamily = New System.Windows.Forms.Label()
        Me.CB_SensorFamily = New System.Windows.Forms.ComboBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_Input.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_Input
        '
        Me.GB_Input.Controls.Add(Me.LBL_Ext_Compensator)
        Me.GB_Input.Controls.Add(Me.LB_Burnout)
        Me.GB_Input.Controls.Add(Me.CB_BURNOUT)
        Me.GB_Input.Controls.Add(Me.CB_ExternalCompensation)
        Me.GB_Input.Controls.Add(Me.LB_OffsetUnit)
        Me.GB_Input.Controls.Add(Me.LB_CJRefUnit)
        Me.GB_Input.Controls.Add(Me.LB_SensorConnection)
        Me.GB_Input.Controls.Add(Me.TXT_MULTIPLIER)
        Me.GB_Input.Controls.Add(Me.LB_Multiplier)
        Me.GB_Input.Controls.Add(Me.TXT_CABLE_RESISTANCE)
        Me.GB_Input.Controls.Add(Me.LB_Offest)
        Me.GB_Input.Controls.Add(Me.TXT_Tag)
        Me.GB_Input.Controls.Add(Me.LB_Tag)
        Me.GB_Input.Controls.Add(Me.TXT_ColdJunctionReference)
        Me.GB_Input.Controls.Add(Me.CB_SensorConnection)
        Me.GB_Input.Controls.Add(Me.lbl_Cold_Junction_Temperature_A)
        Me.GB_Input.Controls.Add(Me.LB_ColdJunctionSource)
        Me.GB_Input.Controls.Add(Me.CB_ColdJunctionSource)
        Me.GB_Input.Controls.Add(Me.lbl_Sensor_Type_A)
        Me.GB_Input.Controls.Add(Me.CB_SensorType)
        Me.GB_Input.Controls.Add(Me.LB_SensorFamily)
        Me.GB_Input.Controls.Add(Me.CB_SensorFamily)
        Me.GB_Input.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Input.Location = New System.Drawing.Point(0, 0)
        Me.GB_Input.MaximumSize = New System.Drawing.Size(310, 269)
        Me.GB_Input.MinimumSize = New System.Drawing.Size(310, 269)
        Me.GB_Input.Name = "GB_Input"
        Me.GB_Input.Size = New System.Drawing.Size(310, 269)
        Me.GB_Input.TabIndex = 3
        Me.GB_Input.TabStop = False
        Me.GB_Input.Text = "Input"
        '
        'LBL_Ext_Compensator
        '
        Me.LBL_Ext_Compensator.AutoSize = True
        Me.LBL_Ext_Compensator.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Ext_Compensator.Location = New System.Drawing.Point(8, 140)
        Me.LBL_Ext_Compensator.Name = "LBL_Ext_Compensator"
        Me.LBL_Ext_Compensator.Size = New System.Drawing.Size(109, 13)
        Me.LBL_Ext_Compensator.TabIndex = 154
        Me.LBL_Ext_Compensator.Text = "External compensator"
        '
        'LB_Burnout
        '
        Me.LB_Burnout.AutoSize = True
        Me.LB_Burnout.BackColor = System.Drawing.Color.Transparent
        Me.LB_Burnout.Location = New System.Drawing.Point(8, 91)
        Me.LB_Burnout.Name = "LB_Burnout"
        Me.LB_Burnout.Size = New System.Drawing.Size(44, 13)
        Me.LB_Burnout.TabIndex = 153
        Me.LB_Burnout.Text = "Burnout"
        '
        'CB_BURNOUT
        '
        Me.CB_BURNOUT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_BURNOUT.FormattingEnabled = True
        Me.CB_BURNOUT.Items.AddRange(New Object() {"Inactive", "Active"})
        Me.CB_BURNOUT.Location = New System.Drawing.Point(130, 88)
        Me.CB_BURNOUT.Name = "CB_BURNOUT"
        Me.CB_BURNOUT.Size = New System.Drawing.Size(173, 21)
        Me.CB_BURNOUT.TabIndex = 152
        '
        'CB_ExternalCompensation
        '
        Me.CB_ExternalCompensation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ExternalCompensation.FormattingEnabled = True
        Me.CB_ExternalCompensation.Items.AddRange(New Object() {"Off", "Fixed", "External", "Internal"})
        Me.CB_ExternalCompensation.Location = New System.Drawing.Point(130, 138)
        Me.CB_ExternalCompensation.Name = "CB_ExternalCompensation"
        Me.CB_ExternalCompensation.Size = New System.Drawing.Size(173, 21)
        Me.CB_ExternalCompensation.TabIndex = 151
        '
        'LB_OffsetUnit
        '
        Me.LB_OffsetUnit.AutoSize = True
        Me.LB_OffsetUnit.BackColor = System.Drawing.Color.Transparent
        Me.LB_OffsetUnit.Location = New System.Drawing.Point(194, 188)
        Me.LB_OffsetUnit.Name = "LB_OffsetUnit"
        Me.LB_OffsetUnit.Size = New System.Drawing.Size(21, 13)
        Me.LB_OffsetUnit.TabIndex = 150
        Me.LB_OffsetUnit.Text = "[Ω]"
        Me.LB_OffsetUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_CJRefUnit
        '
        Me.LB_CJRefUnit.AutoSize = True
        Me.LB_CJRefUnit.BackColor = System.Drawing.Color.Transparent
        Me.LB_CJRefUnit.Location = New System.Drawing.Point(194, 164)
        Me.LB_CJRefUnit.Name = "LB_CJRefUnit"
        Me.LB_CJRefUnit.Size = New System.Drawing.Size(24, 13)
        Me.LB_CJRefUnit.TabIndex = 149
        Me.LB_CJRefUnit.Text = "[°C]"
        Me.LB_CJRefUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_SensorConnection
        '
        Me.LB_SensorConnection.AutoSize = True
        Me.LB_SensorConnection.BackColor = System.Drawing.Color.Transparent
        Me.LB_SensorConnection.Location = New System.Drawing.Point(8, 43)
        Me.LB_SensorConnection.Name = "LB_SensorConnection"
        Me.LB_SensorConnection.Size = New System.Drawing.Size(96, 13)
        Me.LB_SensorConnection.TabIndex = 148
        Me.LB_SensorConnection.Text = "Sensor connection"
        '
        'TXT_MULTIPLIER
        '
        Me.TXT_MULTIPLIER.Enabled = False
        Me.TXT_MULTIPLIER.Location = New System.Drawing.Point(130, 211)
        Me.TXT_MULTIPLIER.Name = "TXT_MULTIPLIER"
        Me.TXT_MULTIPLIER.Size = New System.Drawing.Size(60, 20)
        Me.TXT_MULTIPLIER.TabIndex = 143
        Me.TXT_MULTIPLIER.Text = "1"
        Me.TXT_MULTIPLIER.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Multiplier
        '
        Me.LB_Multiplier.AutoSize = True
        Me.LB_Multiplier.BackColor = System.Drawing.Color.Transparent
        Me.LB_Multiplier.Location = New System.Drawing.Point(8, 212)
        Me.LB_Multiplier.Name = "LB_Multiplier"
        Me.LB_Multiplier.Size = New System.Drawing.Size(48, 13)
        Me.LB_Multiplier.TabIndex = 147
        Me.LB_Multiplier.Text = "Multiplier"
        '
        'TXT_CABLE_RESISTANCE
        '
        Me.TXT_CABLE_RESISTANCE.Enabled = False
        Me.TXT_CABLE_RESISTANCE.Location = New System.Drawing.Point(130, 187)
        Me.TXT_CABLE_RESISTANCE.Name = "TXT_CABLE_RESISTANCE"
        Me.TXT_CABLE_RESISTANCE.Size = New System.Drawing.Size(60, 20)
        Me.TXT_CABLE_RESISTANCE.TabIndex = 142
        Me.TXT_CABLE_RESISTANCE.Text = "0"
        Me.TXT_CABLE_RESISTANCE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LB_Offest
        '
        Me.LB_Offest.AutoSize = True
        Me.LB_Offest.BackColor = System.Drawing.Color.Transparent
        Me.LB_Offest.Location = New System.Drawing.Point(8, 188)
        Me.LB_Offest.Name = "LB_Offest"
        Me.LB_Offest.Size = New System.Drawing.Size(85, 13)
        Me.LB_Offest.TabIndex = 146
        Me.LB_Offest.Text = "Cable resistance"
        '
        'TXT_Tag
        '
        Me.TXT_Tag.Location = New System.Drawing.Point(130, 235)
        Me.TXT_Tag.MaxLength = 16
        Me.TXT_Tag.Name = "TXT_Tag"
        Me.TXT_Tag.Size = New System.Drawing.Size(121, 20)
        Me.TXT_Tag.TabIndex = 144
        Me.TXT_Tag.Text = "Channel1"
        '
        'LB_Tag
        '
        Me.LB_Tag.AutoSize = True
        Me.LB_Tag.BackColor = System.Drawing.Color.Transparent
        Me.LB_Tag.Location = New System.Drawing.Point(8, 236)
        Me.LB_Tag.Name = "LB_Tag"
        Me.LB_Tag.Size = New System.Drawing.Size(26, 13)
        Me.LB_Tag.TabIndex = 145
        Me.LB_Tag.Text = "Tag"
        '
        'TXT_ColdJunctionReference
        '
        Me.TXT_ColdJunctionReference.Location = New System.Drawing.Point(130, 163)
        Me.TXT_ColdJunctionReference.Name = "TXT_ColdJunctionReference"
        Me.TXT_ColdJunctionReference.Size = New System.Drawing.Size(60, 20)
        Me.TXT_ColdJunctionReference.TabIndex = 141
        Me.TXT_ColdJunctionReference.Text = "0.0"
        Me.TXT_ColdJunctionReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_SensorConnection
        '
        Me.CB_SensorConnection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SensorConnection.FormattingEnabled = True
        Me.CB_SensorConnection.Items.AddRange(New Object() {"value"})
        Me.CB_SensorConnection.Location = New System.Drawing.Point(130, 38)
        Me.CB_SensorConnection.Name = "CB_SensorConnection"
        Me.CB_SensorConnection.Size = New System.Drawing.Size(173, 21)
        Me.CB_SensorConnection.TabIndex = 134
        '
        'lbl_Cold_Junction_Temperature_A
        '
        Me.lbl_Cold_Junction_Temperature_A.AutoSize = True
        Me.lbl_Cold_Junction_Temperature_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Cold_Junction_Temperature_A.Location = New System.Drawing.Point(8, 164)
        Me.lbl_Cold_Junction_Temperature_A.Name = "lbl_Cold_Junction_Temperature_A"
        Me.lbl_Cold_Junction_Temperature_A.Size = New System.Drawing.Size(124, 13)
        Me.lbl_Cold_Junction_Temperature_A.TabIndex = 140
        Me.lbl_Cold_Junction_Temperature_A.Text = "Cold Junction Reference"
        '
        'LB_ColdJunctionSource
        '
        Me.LB_ColdJunctionSource.AutoSize = True
        Me.LB_ColdJunctionSource.BackColor = System.Drawing.Color.Transparent
        Me.LB_ColdJunctionSource.Location = New System.Drawing.Point(8, 115)
        Me.LB_ColdJunctionSource.Name = "LB_ColdJunctionSource"
        Me.LB_ColdJunctionSource.Size = New System.Drawing.Size(108, 13)
        Me.LB_ColdJunctionSource.TabIndex = 139
        Me.LB_ColdJunctionSource.Text = "Cold Junction Source"
        '
        'CB_ColdJunctionSource
        '
        Me.CB_ColdJunctionSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ColdJunctionSource.FormattingEnabled = True
        Me.CB_ColdJunctionSource.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CB_ColdJunctionSource.Items.AddRange(New Object() {"Off", "Fixed", "External", "Internal"})
        Me.CB_ColdJunctionSource.Location = New System.Drawing.Point(130, 113)
        Me.CB_ColdJunctionSource.Name = "CB_ColdJunctionSource"
        Me.CB_ColdJunctionSource.Size = New System.Drawing.Size(173, 21)
        Me.CB_ColdJunctionSource.TabIndex = 138
        '
        'lbl_Sensor_Type_A
        '
        Me.lbl_Sensor_Type_A.AutoSize = True
        Me.lbl_Sensor_Type_A.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Sensor_Type_A.Location = New System.Drawing.Point(8, 67)
        Me.lbl_Sensor_Type_A.Name = "lbl_Sensor_Type_A"
        Me.lbl_Sensor_Type_A.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Sensor_Type_A.TabIndex = 137
        Me.lbl_Sensor_Type_A.Text = "Sensor Type"
        '
        'CB_SensorType
        '
        Me.CB_SensorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SensorType.FormattingEnabled = True
        Me.CB_SensorType.Items.AddRange(New Object() {"value"})
        Me.CB_SensorType.Location = New System.Drawing.Point(130, 63)
        Me.CB_SensorType.Name = "CB_SensorType"
        Me.CB_SensorType.Size = New System.Drawing.Size(173, 21)
        Me.CB_SensorType.TabIndex = 136
        '
        'LB_SensorFamily
        '
        Me.LB_SensorFamily.AutoSize = True
        Me.LB_SensorFamily.BackColor = System.Drawing.Color.Transparent
        Me.LB_SensorFamily.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LB_SensorFamily.Location = New System.Drawing.Point(8, 19)
        Me.LB_SensorFamily.Name = "LB_SensorFamily"
        Me.LB_SensorFamily.Size = New System.Drawing.Size(69, 13)
        Me.LB_SensorFamily.TabIndex = 135
        Me.LB_SensorFamily.Text = "Sensor family"
        '
        'CB_SensorFamily
        '
        Me.CB_SensorFamily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SensorFamily.FormattingEnabled = True
        Me.CB_SensorFamily.Items.AddRange(New Object() {"Tc", "Rtd", "Voltage", "Resistance", "Potentiometer"})
        Me.CB_SensorFamily.Location = New System.Drawing.Point(130, 13)
        Me.CB_SensorFamily.Name = "CB_SensorFamily"
        Me.CB_SensorFamily.Size = New System.Drawing.Size(173, 21)
        Me.CB_SensorFamily.TabIndex = 133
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
        Me.MaximumSize = New System.Drawing.Size(310, 269)
        Me.MinimumSize = New System.Drawing.Size(310, 269)
        Me.Name = "Pnl_Input"
        Me.Size = New System.Drawing.Size(310, 269)
        Me.GB_Input.ResumeLayout(False)
        Me.GB_Input.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB_Input As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LBL_Ext_Compensator As System.Windows.Forms.Label
    Friend WithEvents LB_Burnout As System.Windows.Forms.Label
    Friend WithEvents CB_BURNOUT As System.Windows.Forms.ComboBox
    Friend WithEvents CB_ExternalCompensation As System.Windows.Forms.ComboBox
    Friend WithEvents LB_OffsetUnit As System.Windows.Forms.Label
    Friend WithEvents LB_CJRefUnit As System.Windows.Forms.Label
    Friend WithEvents LB_SensorConnection As System.Windows.Forms.Label
    Friend WithEvents TXT_MULTIPLIER As System.Windows.Forms.TextBox
    Friend WithEvents LB_Multiplier As System.Windows.Forms.Label
    Friend WithEvents TXT_CABLE_RESISTANCE As System.Windows.Forms.TextBox
    Friend WithEvents LB_Offest As System.Windows.Forms.Label
    Friend WithEvents TXT_Tag As System.Windows.Forms.TextBox
    Friend WithEvents LB_Tag As System.Windows.Forms.Label
    Friend WithEvents TXT_ColdJunctionReference As System.Windows.Forms.TextBox
    Friend WithEvents CB_SensorConnection As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Cold_Junction_Temperature_A As System.Windows.Forms.Label
    Friend WithEvents LB_ColdJunctionSource As System.Windows.Forms.Label
    Public WithEvents CB_ColdJunctionSource As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Sensor_Type_A As System.Windows.Forms.Label
    Friend WithEvents CB_SensorType As System.Windows.Forms.ComboBox
    Friend WithEvents LB_SensorFamily As System.Windows.Forms.Label
    Public WithEvents CB_SensorFamily As System.Windows.Forms.ComboBox


End Class
