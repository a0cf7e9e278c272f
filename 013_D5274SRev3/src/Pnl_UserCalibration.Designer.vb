<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pnl_UserCalibration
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
        Me.BT_RestoreCalib = New System.Windows.Forms.Button
        Me.TXT_ZeroValue = New System.Windows.Forms.TextBox
        Me.BT_SpanCal = New System.Windows.Forms.Button
        Me.BT_ZeroCal = New System.Windows.Forms.Button
        Me.TXT_SpanValue = New System.Windows.Forms.TextBox
        Me.BT_Back = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GB_Zero = New System.Windows.Forms.GroupBox
        Me.BT_FrcZero = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GB_Span = New System.Windows.Forms.GroupBox
        Me.BT_FrcSpan = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GB_Restore = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GB_Zero.SuspendLayout()
        Me.GB_Span.SuspendLayout()
        Me.GB_Restore.SuspendLayout()
        Me.SuspendLayout()
        '
        'BT_RestoreCalib
        '
        Me.BT_RestoreCalib.Location = New System.Drawing.Point(6, 35)
        Me.BT_RestoreCalib.Name = "BT_RestoreCalib"
        Me.BT_RestoreCalib.Size = New System.Drawing.Size(113, 23)
        Me.BT_RestoreCalib.TabIndex = 133
        Me.BT_RestoreCalib.Text = "Restore calibration"
        Me.BT_RestoreCalib.UseVisualStyleBackColor = True
        '
        'TXT_ZeroValue
        '
        Me.TXT_ZeroValue.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_ZeroValue.Location = New System.Drawing.Point(223, 93)
        Me.TXT_ZeroValue.MaxLength = 7
        Me.TXT_ZeroValue.Name = "TXT_ZeroValue"
        Me.TXT_ZeroValue.Size = New System.Drawing.Size(50, 20)
        Me.TXT_ZeroValue.TabIndex = 132
        Me.TXT_ZeroValue.Text = "4000.0"
        Me.TXT_ZeroValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT_SpanCal
        '
        Me.BT_SpanCal.Location = New System.Drawing.Point(6, 90)
        Me.BT_SpanCal.Name = "BT_SpanCal"
        Me.BT_SpanCal.Size = New System.Drawing.Size(113, 23)
        Me.BT_SpanCal.TabIndex = 131
        Me.BT_SpanCal.Text = "Span calibration"
        Me.BT_SpanCal.UseVisualStyleBackColor = True
        '
        'BT_ZeroCal
        '
        Me.BT_ZeroCal.Location = New System.Drawing.Point(10, 91)
        Me.BT_ZeroCal.Name = "BT_ZeroCal"
        Me.BT_ZeroCal.Size = New System.Drawing.Size(113, 23)
        Me.BT_ZeroCal.TabIndex = 130
        Me.BT_ZeroCal.Text = "Zero calibration"
        Me.BT_ZeroCal.UseVisualStyleBackColor = True
        '
        'TXT_SpanValue
        '
        Me.TXT_SpanValue.BackColor = System.Drawing.SystemColors.Window
        Me.TXT_SpanValue.Location = New System.Drawing.Point(222, 93)
        Me.TXT_SpanValue.MaxLength = 7
        Me.TXT_SpanValue.Name = "TXT_SpanValue"
        Me.TXT_SpanValue.Size = New System.Drawing.Size(50, 20)
        Me.TXT_SpanValue.TabIndex = 134
        Me.TXT_SpanValue.Text = "20000.0"
        Me.TXT_SpanValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT_Back
        '
        Me.BT_Back.Location = New System.Drawing.Point(106, 377)
        Me.BT_Back.Name = "BT_Back"
        Me.BT_Back.Size = New System.Drawing.Size(113, 23)
        Me.BT_Back.TabIndex = 135
        Me.BT_Back.Text = "Back"
        Me.BT_Back.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 39)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Click the force button to impose 4 mA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read the  measured" & _
            " loop current on the ammeter, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "enter value in text box then click the Zero " & _
            "calibration button "
        '
        'GB_Zero
        '
        Me.GB_Zero.Controls.Add(Me.BT_FrcZero)
        Me.GB_Zero.Controls.Add(Me.Label2)
        Me.GB_Zero.Controls.Add(Me.Label3)
        Me.GB_Zero.Controls.Add(Me.Label1)
        Me.GB_Zero.Controls.Add(Me.BT_ZeroCal)
        Me.GB_Zero.Controls.Add(Me.TXT_ZeroValue)
        Me.GB_Zero.Location = New System.Drawing.Point(3, 38)
        Me.GB_Zero.Name = "GB_Zero"
        Me.GB_Zero.Size = New System.Drawing.Size(318, 130)
        Me.GB_Zero.TabIndex = 137
        Me.GB_Zero.TabStop = False
        Me.GB_Zero.Text = "Zero calibration point"
        '
        'BT_FrcZero
        '
        Me.BT_FrcZero.Location = New System.Drawing.Point(10, 68)
        Me.BT_FrcZero.Name = "BT_FrcZero"
        Me.BT_FrcZero.Size = New System.Drawing.Size(113, 23)
        Me.BT_FrcZero.TabIndex = 139
        Me.BT_FrcZero.Text = "Force value"
        Me.BT_FrcZero.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(130, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 137
        Me.Label2.Text = "Measured current"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(279, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "[µA]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(317, 26)
        Me.Label4.TabIndex = 139
        Me.Label4.Text = "Before performing calibration an ammeter must be connect in serie" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with the curren" & _
            "t loop."
        '
        'GB_Span
        '
        Me.GB_Span.Controls.Add(Me.BT_FrcSpan)
        Me.GB_Span.Controls.Add(Me.Label5)
        Me.GB_Span.Controls.Add(Me.Label6)
        Me.GB_Span.Controls.Add(Me.Label7)
        Me.GB_Span.Controls.Add(Me.TXT_SpanValue)
        Me.GB_Span.Controls.Add(Me.BT_SpanCal)
        Me.GB_Span.Location = New System.Drawing.Point(4, 172)
        Me.GB_Span.Name = "GB_Span"
        Me.GB_Span.Size = New System.Drawing.Size(318, 130)
        Me.GB_Span.TabIndex = 139
        Me.GB_Span.TabStop = False
        Me.GB_Span.Text = "Span calibration point"
        '
        'BT_FrcSpan
        '
        Me.BT_FrcSpan.Location = New System.Drawing.Point(6, 66)
        Me.BT_FrcSpan.Name = "BT_FrcSpan"
        Me.BT_FrcSpan.Size = New System.Drawing.Size(113, 23)
        Me.BT_FrcSpan.TabIndex = 140
        Me.BT_FrcSpan.Text = "Force value"
        Me.BT_FrcSpan.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(129, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "Measured current"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(278, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = "[µA]"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(293, 39)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Click the force button to impose 20 mA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read the  measured" & _
            " loop current on the ammeter, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "enter value in text box then click the Span " & _
            "calibration button "
        '
        'GB_Restore
        '
        Me.GB_Restore.Controls.Add(Me.Label10)
        Me.GB_Restore.Controls.Add(Me.BT_RestoreCalib)
        Me.GB_Restore.Location = New System.Drawing.Point(3, 306)
        Me.GB_Restore.Name = "GB_Restore"
        Me.GB_Restore.Size = New System.Drawing.Size(318, 67)
        Me.GB_Restore.TabIndex = 140
        Me.GB_Restore.TabStop = False
        Me.GB_Restore.Text = "Restore factory calibration"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 13)
        Me.Label10.TabIndex = 136
        Me.Label10.Text = "Restore the original factory calibration"
        '
        'Pnl_UserCalibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_Restore)
        Me.Controls.Add(Me.GB_Span)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GB_Zero)
        Me.Controls.Add(Me.BT_Back)
        Me.MaximumSize = New System.Drawing.Size(325, 416)
        Me.MinimumSize = New System.Drawing.Size(325, 416)
        Me.Name = "Pnl_UserCalibration"
        Me.Size = New System.Drawing.Size(325, 416)
        Me.GB_Zero.ResumeLayout(False)
        Me.GB_Zero.PerformLayout()
        Me.GB_Span.ResumeLayout(False)
        Me.GB_Span.PerformLayout()
        Me.GB_Restore.ResumeLayout(False)
        Me.GB_Restore.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BT_RestoreCalib As System.Windows.Forms.Button
    Private WithEvents TXT_ZeroValue As System.Windows.Forms.TextBox
    Friend WithEvents BT_SpanCal As System.Windows.Forms.Button
    Friend WithEvents BT_ZeroCal As System.Windows.Forms.Button
    Private WithEvents TXT_SpanValue As System.Windows.Forms.TextBox
    Friend WithEvents BT_Back As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GB_Zero As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GB_Span As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GB_Restore As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BT_FrcZero As System.Windows.Forms.Button
    Friend WithEvents BT_FrcSpan As System.Windows.Forms.Button

End Class
