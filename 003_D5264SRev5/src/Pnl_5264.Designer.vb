<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_5264
    Inherits System.Windows.Forms.UserControl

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
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Configuration = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.Tab_Input = New System.Windows.Forms.TabPage()
        Me.Lbl_Max_user_range = New System.Windows.Forms.Label()
        Me.TXT_In_Max_user_range = New System.Windows.Forms.TextBox()
        Me.Lbl_In_UpScale = New System.Windows.Forms.Label()
        Me.TXT_In_UpScale = New System.Windows.Forms.TextBox()
        Me.Tab_Output = New System.Windows.Forms.TabPage()
        Me.Lbl_Output_Type = New System.Windows.Forms.Label()
        Me.CB_Output_Type = New System.Windows.Forms.ComboBox()
        Me.Lbl_In_Value = New System.Windows.Forms.Label()
        Me.TXT_In_Value = New System.Windows.Forms.TextBox()
        Me.BT_Start = New System.Windows.Forms.Button()
        Me.Tab_Debug = New System.Windows.Forms.TabPage()
        Me.Lbl_In_first_Meas = New System.Windows.Forms.Label()
        Me.TXT_In_first_Meas = New System.Windows.Forms.TextBox()
        Me.Lbl_In_second_Meas = New System.Windows.Forms.Label()
        Me.TXT_In_second_Meas = New System.Windows.Forms.TextBox()
        Me.D5264S_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.D5264S_toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_Configuration)
        Me.TabControl1.Controls.Add(Me.Tab_Debug)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(785, 510)
        '
        'Tab_Configuration
        '
        Me.Tab_Configuration.Controls.Add(Me.TabControl2)
        Me.Tab_Configuration.Name = "Tab_Configuration"
        Me.Tab_Configuration.Text = "Configuration"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.Tab_Input)
        Me.TabControl2.Controls.Add(Me.Tab_Output)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        '
        'Tab_Input
        '
        Me.Tab_Input.Controls.Add(Me.Lbl_Max_user_range)
        Me.Tab_Input.Controls.Add(Me.TXT_In_Max_user_range)
        Me.Tab_Input.Controls.Add(Me.Lbl_In_UpScale)
        Me.Tab_Input.Controls.Add(Me.TXT_In_UpScale)
        Me.Tab_Input.Controls.Add(Me.Lbl_In_Value)
        Me.Tab_Input.Controls.Add(Me.TXT_In_Value)
        Me.Tab_Input.Controls.Add(Me.BT_Start)
        Me.Tab_Input.Name = "Tab_Input"
        Me.Tab_Input.Text = "Input"
        '
        'Lbl_Max_user_range
        '
        Me.Lbl_Max_user_range.Location = New System.Drawing.Point(20, 23)
        Me.Lbl_Max_user_range.Size = New System.Drawing.Size(180, 20)
        Me.Lbl_Max_user_range.Text = "Max user range (Div) :"
        '
        'TXT_In_Max_user_range
        '
        Me.TXT_In_Max_user_range.Location = New System.Drawing.Point(210, 20)
        Me.TXT_In_Max_user_range.Name = "TXT_In_Max_user_range"
        Me.TXT_In_Max_user_range.Size = New System.Drawing.Size(100, 20)
        '
        'Lbl_In_UpScale
        '
        Me.Lbl_In_UpScale.Location = New System.Drawing.Point(20, 53)
        Me.Lbl_In_UpScale.Size = New System.Drawing.Size(180, 20)
        Me.Lbl_In_UpScale.Text = "Input up scale (Div) :"
        '
        'TXT_In_UpScale
        '
        Me.TXT_In_UpScale.Location = New System.Drawing.Point(210, 50)
        Me.TXT_In_UpScale.Name = "TXT_In_UpScale"
        Me.TXT_In_UpScale.Size = New System.Drawing.Size(100, 20)
        '
        'Tab_Output
        '
        Me.Tab_Output.Controls.Add(Me.Lbl_Output_Type)
        Me.Tab_Output.Controls.Add(Me.CB_Output_Type)
        Me.Tab_Output.Name = "Tab_Output"
        Me.Tab_Output.Text = "Output"
        '
        'Lbl_Output_Type
        '
        Me.Lbl_Output_Type.Location = New System.Drawing.Point(20, 23)
        Me.Lbl_Output_Type.Size = New System.Drawing.Size(180, 20)
        Me.Lbl_Output_Type.Text = "Output type :"
        '
        'CB_Output_Type
        '
        Me.CB_Output_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Output_Type.Location = New System.Drawing.Point(210, 20)
        Me.CB_Output_Type.Name = "CB_Output_Type"
        Me.CB_Output_Type.Size = New System.Drawing.Size(150, 21)
        '
        'Lbl_In_Value
        '
        Me.Lbl_In_Value.Location = New System.Drawing.Point(20, 93)
        Me.Lbl_In_Value.Size = New System.Drawing.Size(180, 20)
        Me.Lbl_In_Value.Text = "Input (Div) :"
        '
        'TXT_In_Value
        '
        Me.TXT_In_Value.Location = New System.Drawing.Point(210, 90)
        Me.TXT_In_Value.Name = "TXT_In_Value"
        Me.TXT_In_Value.ReadOnly = True
        Me.TXT_In_Value.Size = New System.Drawing.Size(100, 20)
        '
        'BT_Start
        '
        Me.BT_Start.Location = New System.Drawing.Point(320, 88)
        Me.BT_Start.Name = "BT_Start"
        Me.BT_Start.Size = New System.Drawing.Size(80, 23)
        Me.BT_Start.Text = "Start"
        '
        'Tab_Debug
        '
        Me.Tab_Debug.Controls.Add(Me.Lbl_In_first_Meas)
        Me.Tab_Debug.Controls.Add(Me.TXT_In_first_Meas)
        Me.Tab_Debug.Controls.Add(Me.Lbl_In_second_Meas)
        Me.Tab_Debug.Controls.Add(Me.TXT_In_second_Meas)
        Me.Tab_Debug.Name = "Tab_Debug"
        Me.Tab_Debug.Text = "Debug"
        '
        'Lbl_In_first_Meas
        '
        Me.Lbl_In_first_Meas.Location = New System.Drawing.Point(20, 23)
        Me.Lbl_In_first_Meas.Size = New System.Drawing.Size(180, 20)
        Me.Lbl_In_first_Meas.Text = "Zero measured :"
        '
        'TXT_In_first_Meas
        '
        Me.TXT_In_first_Meas.Location = New System.Drawing.Point(210, 20)
        Me.TXT_In_first_Meas.Name = "TXT_In_first_Meas"
        Me.TXT_In_first_Meas.ReadOnly = True
        Me.TXT_In_first_Meas.Size = New System.Drawing.Size(100, 20)
        '
        'Lbl_In_second_Meas
        '
        Me.Lbl_In_second_Meas.Location = New System.Drawing.Point(20, 53)
        Me.Lbl_In_second_Meas.Size = New System.Drawing.Size(180, 20)
        Me.Lbl_In_second_Meas.Text = "Reference measured :"
        '
        'TXT_In_second_Meas
        '
        Me.TXT_In_second_Meas.Location = New System.Drawing.Point(210, 50)
        Me.TXT_In_second_Meas.Name = "TXT_In_second_Meas"
        Me.TXT_In_second_Meas.ReadOnly = True
        Me.TXT_In_second_Meas.Size = New System.Drawing.Size(100, 20)
        '
        'D5264S_Timer
        '
        Me.D5264S_Timer.Interval = 500
        '
        'Pnl_5264
        '
        Me.Controls.Add(Me.TabControl1)
        Me.MaximumSize = New System.Drawing.Size(785, 510)
        Me.MinimumSize = New System.Drawing.Size(785, 510)
        Me.Name = "Pnl_5264"
        Me.Size = New System.Drawing.Size(785, 510)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents Tab_Configuration As System.Windows.Forms.TabPage
    Public WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Input As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_Max_user_range As System.Windows.Forms.Label
    Public WithEvents TXT_In_Max_user_range As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_In_UpScale As System.Windows.Forms.Label
    Public WithEvents TXT_In_UpScale As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Output As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_Output_Type As System.Windows.Forms.Label
    Public WithEvents CB_Output_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_In_Value As System.Windows.Forms.Label
    Public WithEvents TXT_In_Value As System.Windows.Forms.TextBox
    Friend WithEvents BT_Start As System.Windows.Forms.Button
    Public WithEvents Tab_Debug As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_In_first_Meas As System.Windows.Forms.Label
    Public WithEvents TXT_In_first_Meas As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_In_second_Meas As System.Windows.Forms.Label
    Public WithEvents TXT_In_second_Meas As System.Windows.Forms.TextBox
    Public WithEvents D5264S_Timer As System.Windows.Forms.Timer
    Friend WithEvents D5264S_toolTip As System.Windows.Forms.ToolTip
End Class
