<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_CallendarVanDusen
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.TXT_CVD_COEFF_A = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TXT_CVD_COEFF_R0 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TXT_CVD_COEFF_C = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TXT_CVD_COEFF_B = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TXT_CVD_TMIN = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TXT_CVD_TMAX = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TXT_CVD_MINSPAN = New System.Windows.Forms.TextBox
        Me.GB_CallendarVanDusen = New System.Windows.Forms.GroupBox
        Me.BTN_CLOSE = New System.Windows.Forms.Button
        Me.GB_CallendarVanDusen.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "A [°C ^-1]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CVD_COEFF_A
        '
        Me.TXT_CVD_COEFF_A.BackColor = System.Drawing.Color.White
        Me.TXT_CVD_COEFF_A.Location = New System.Drawing.Point(90, 19)
        Me.TXT_CVD_COEFF_A.Name = "TXT_CVD_COEFF_A"
        Me.TXT_CVD_COEFF_A.Size = New System.Drawing.Size(85, 20)
        Me.TXT_CVD_COEFF_A.TabIndex = 56
        Me.TXT_CVD_COEFF_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 20)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "R0 [mΩ]"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CVD_COEFF_R0
        '
        Me.TXT_CVD_COEFF_R0.BackColor = System.Drawing.Color.White
        Me.TXT_CVD_COEFF_R0.Location = New System.Drawing.Point(90, 97)
        Me.TXT_CVD_COEFF_R0.Name = "TXT_CVD_COEFF_R0"
        Me.TXT_CVD_COEFF_R0.Size = New System.Drawing.Size(85, 20)
        Me.TXT_CVD_COEFF_R0.TabIndex = 58
        Me.TXT_CVD_COEFF_R0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 20)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "C [°C ^-4]"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CVD_COEFF_C
        '
        Me.TXT_CVD_COEFF_C.BackColor = System.Drawing.Color.White
        Me.TXT_CVD_COEFF_C.Location = New System.Drawing.Point(90, 71)
        Me.TXT_CVD_COEFF_C.Name = "TXT_CVD_COEFF_C"
        Me.TXT_CVD_COEFF_C.Size = New System.Drawing.Size(85, 20)
        Me.TXT_CVD_COEFF_C.TabIndex = 62
        Me.TXT_CVD_COEFF_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "B [°C ^-2]"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CVD_COEFF_B
        '
        Me.TXT_CVD_COEFF_B.BackColor = System.Drawing.Color.White
        Me.TXT_CVD_COEFF_B.Location = New System.Drawing.Point(90, 45)
        Me.TXT_CVD_COEFF_B.Name = "TXT_CVD_COEFF_B"
        Me.TXT_CVD_COEFF_B.Size = New System.Drawing.Size(85, 20)
        Me.TXT_CVD_COEFF_B.TabIndex = 60
        Me.TXT_CVD_COEFF_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 20)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "TMin [°C]"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CVD_TMIN
        '
        Me.TXT_CVD_TMIN.BackColor = System.Drawing.Color.White
        Me.TXT_CVD_TMIN.Location = New System.Drawing.Point(90, 123)
        Me.TXT_CVD_TMIN.Name = "TXT_CVD_TMIN"
        Me.TXT_CVD_TMIN.Size = New System.Drawing.Size(85, 20)
        Me.TXT_CVD_TMIN.TabIndex = 66
        Me.TXT_CVD_TMIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 20)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "TMax [°C]"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CVD_TMAX
        '
        Me.TXT_CVD_TMAX.BackColor = System.Drawing.Color.White
        Me.TXT_CVD_TMAX.Location = New System.Drawing.Point(90, 149)
        Me.TXT_CVD_TMAX.Name = "TXT_CVD_TMAX"
        Me.TXT_CVD_TMAX.Size = New System.Drawing.Size(85, 20)
        Me.TXT_CVD_TMAX.TabIndex = 64
        Me.TXT_CVD_TMAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 175)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 20)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Min span [°C]"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TXT_CVD_MINSPAN
        '
        Me.TXT_CVD_MINSPAN.BackColor = System.Drawing.Color.White
        Me.TXT_CVD_MINSPAN.Location = New System.Drawing.Point(90, 175)
        Me.TXT_CVD_MINSPAN.Name = "TXT_CVD_MINSPAN"
        Me.TXT_CVD_MINSPAN.Size = New System.Drawing.Size(85, 20)
        Me.TXT_CVD_MINSPAN.TabIndex = 68
        Me.TXT_CVD_MINSPAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_CallendarVanDusen
        '
        Me.GB_CallendarVanDusen.Controls.Add(Me.BTN_CLOSE)
        Me.GB_CallendarVanDusen.Controls.Add(Me.TXT_CVD_COEFF_A)
        Me.GB_CallendarVanDusen.Controls.Add(Me.Label7)
        Me.GB_CallendarVanDusen.Controls.Add(Me.Label2)
        Me.GB_CallendarVanDusen.Controls.Add(Me.TXT_CVD_MINSPAN)
        Me.GB_CallendarVanDusen.Controls.Add(Me.TXT_CVD_COEFF_R0)
        Me.GB_CallendarVanDusen.Controls.Add(Me.Label5)
        Me.GB_CallendarVanDusen.Controls.Add(Me.Label1)
        Me.GB_CallendarVanDusen.Controls.Add(Me.TXT_CVD_TMIN)
        Me.GB_CallendarVanDusen.Controls.Add(Me.TXT_CVD_COEFF_B)
        Me.GB_CallendarVanDusen.Controls.Add(Me.Label6)
        Me.GB_CallendarVanDusen.Controls.Add(Me.Label4)
        Me.GB_CallendarVanDusen.Controls.Add(Me.TXT_CVD_TMAX)
        Me.GB_CallendarVanDusen.Controls.Add(Me.TXT_CVD_COEFF_C)
        Me.GB_CallendarVanDusen.Controls.Add(Me.Label3)
        Me.GB_CallendarVanDusen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_CallendarVanDusen.Location = New System.Drawing.Point(0, 0)
        Me.GB_CallendarVanDusen.MaximumSize = New System.Drawing.Size(752, 449)
        Me.GB_CallendarVanDusen.MinimumSize = New System.Drawing.Size(752, 449)
        Me.GB_CallendarVanDusen.Name = "GB_CallendarVanDusen"
        Me.GB_CallendarVanDusen.Size = New System.Drawing.Size(752, 449)
        Me.GB_CallendarVanDusen.TabIndex = 69
        Me.GB_CallendarVanDusen.TabStop = False
        Me.GB_CallendarVanDusen.Text = "Callendar van Dusen coefficients"
        '
        'BTN_CLOSE
        '
        Me.BTN_CLOSE.Location = New System.Drawing.Point(671, 420)
        Me.BTN_CLOSE.Name = "BTN_CLOSE"
        Me.BTN_CLOSE.Size = New System.Drawing.Size(75, 23)
        Me.BTN_CLOSE.TabIndex = 120
        Me.BTN_CLOSE.Text = "Close"
        Me.BTN_CLOSE.UseVisualStyleBackColor = True
        '
        'Pnl_CallendarVanDusen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_CallendarVanDusen)
        Me.MaximumSize = New System.Drawing.Size(752, 449)
        Me.MinimumSize = New System.Drawing.Size(752, 449)
        Me.Name = "Pnl_CallendarVanDusen"
        Me.Size = New System.Drawing.Size(752, 449)
        Me.GB_CallendarVanDusen.ResumeLayout(False)
        Me.GB_CallendarVanDusen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TXT_CVD_COEFF_A As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TXT_CVD_COEFF_R0 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TXT_CVD_COEFF_C As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TXT_CVD_COEFF_B As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TXT_CVD_TMIN As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TXT_CVD_TMAX As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TXT_CVD_MINSPAN As System.Windows.Forms.TextBox
    Friend WithEvents GB_CallendarVanDusen As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_CLOSE As System.Windows.Forms.Button

End Class
