<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormIdentify
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.GR_Identification = New System.Windows.Forms.GroupBox()
        Me.CC_SoftwareRevision_NotROnly = New CommonDll.CC_TextBox()
        Me.CC_SoftwareRevision = New CommonDll.CC_TextBoxRO()
        Me.CC_HardwareRevision_NotROnly = New CommonDll.CC_TextBox()
        Me.CC_HardwareRevision = New CommonDll.CC_TextBoxRO()
        Me.CC_OptionCode_NotROnly = New CommonDll.CC_TextBox()
        Me.CC_OptionCode = New CommonDll.CC_TextBoxRO()
        Me.CC_InstrumentCode_NotROnly = New CommonDll.CC_TextBox()
        Me.CC_InstrumentCode = New CommonDll.CC_TextBoxRO()
        Me.GR_Buttons = New System.Windows.Forms.GroupBox()
        Me.BT_Ok = New System.Windows.Forms.Button()
        Me.GR_Identification.SuspendLayout()
        Me.GR_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'GR_Identification
        '
        Me.GR_Identification.Controls.Add(Me.CC_InstrumentCode)
        Me.GR_Identification.Controls.Add(Me.CC_SoftwareRevision)
        Me.GR_Identification.Controls.Add(Me.CC_HardwareRevision)
        Me.GR_Identification.Controls.Add(Me.CC_OptionCode)
        Me.GR_Identification.Controls.Add(Me.CC_InstrumentCode_NotROnly)
        Me.GR_Identification.Controls.Add(Me.CC_OptionCode_NotROnly)
        Me.GR_Identification.Controls.Add(Me.CC_HardwareRevision_NotROnly)
        Me.GR_Identification.Controls.Add(Me.CC_SoftwareRevision_NotROnly)
        Me.GR_Identification.Location = New System.Drawing.Point(5, 5)
        Me.GR_Identification.Name = "GR_Identification"
        Me.GR_Identification.Size = New System.Drawing.Size(225, 125)
        Me.GR_Identification.TabIndex = 63
        Me.GR_Identification.TabStop = False
        Me.GR_Identification.Text = "Identification"
        '
        'CC_SoftwareRevision_NotROnly
        '
        Me.CC_SoftwareRevision_NotROnly._BoxColorIndex = 0
        Me.CC_SoftwareRevision_NotROnly._BoxColors = CType(Nothing, System.Drawing.Color())
        Me.CC_SoftwareRevision_NotROnly._ColorVisible = False
        Me.CC_SoftwareRevision_NotROnly._Decimals = CType(0, Short)
        Me.CC_SoftwareRevision_NotROnly._LabelText = "Software revision"
        Me.CC_SoftwareRevision_NotROnly._Multiplier = CType(1, Short)
        Me.CC_SoftwareRevision_NotROnly._Text = ""
        Me.CC_SoftwareRevision_NotROnly._TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.CC_SoftwareRevision_NotROnly.Location = New System.Drawing.Point(10, 95)
        Me.CC_SoftwareRevision_NotROnly.Name = "CC_SoftwareRevision_NotROnly"
        Me.CC_SoftwareRevision_NotROnly.Size = New System.Drawing.Size(205, 20)
        Me.CC_SoftwareRevision_NotROnly.TabIndex = 68
        Me.CC_SoftwareRevision_NotROnly.Visible = False
        '
        'CC_SoftwareRevision
        '
        Me.CC_SoftwareRevision._BoxColorIndex = 0
        Me.CC_SoftwareRevision._BoxColors = CType(Nothing, System.Drawing.Color())
        Me.CC_SoftwareRevision._ColorVisible = False
        Me.CC_SoftwareRevision._LabelText = "Software revision"
        Me.CC_SoftwareRevision._Text = ""
        Me.CC_SoftwareRevision._TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CC_SoftwareRevision._TextBackColor = System.Drawing.Color.White
        Me.CC_SoftwareRevision.Location = New System.Drawing.Point(10, 95)
        Me.CC_SoftwareRevision.Name = "CC_SoftwareRevision"
        Me.CC_SoftwareRevision.Size = New System.Drawing.Size(205, 20)
        Me.CC_SoftwareRevision.TabIndex = 71
        '
        'CC_HardwareRevision_NotROnly
        '
        Me.CC_HardwareRevision_NotROnly._BoxColorIndex = 0
        Me.CC_HardwareRevision_NotROnly._BoxColors = CType(Nothing, System.Drawing.Color())
        Me.CC_HardwareRevision_NotROnly._ColorVisible = False
        Me.CC_HardwareRevision_NotROnly._Decimals = CType(0, Short)
        Me.CC_HardwareRevision_NotROnly._LabelText = "Hardware revision"
        Me.CC_HardwareRevision_NotROnly._Multiplier = CType(1, Short)
        Me.CC_HardwareRevision_NotROnly._Text = ""
        Me.CC_HardwareRevision_NotROnly._TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.CC_HardwareRevision_NotROnly.Location = New System.Drawing.Point(10, 70)
        Me.CC_HardwareRevision_NotROnly.Name = "CC_HardwareRevision_NotROnly"
        Me.CC_HardwareRevision_NotROnly.Size = New System.Drawing.Size(205, 20)
        Me.CC_HardwareRevision_NotROnly.TabIndex = 67
        Me.CC_HardwareRevision_NotROnly.Visible = False
        '
        'CC_HardwareRevision
        '
        Me.CC_HardwareRevision._BoxColorIndex = 0
        Me.CC_HardwareRevision._BoxColors = CType(Nothing, System.Drawing.Color())
        Me.CC_HardwareRevision._ColorVisible = False
        Me.CC_HardwareRevision._LabelText = "Hardware revision"
        Me.CC_HardwareRevision._Text = ""
        Me.CC_HardwareRevision._TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CC_HardwareRevision._TextBackColor = System.Drawing.Color.White
        Me.CC_HardwareRevision.Location = New System.Drawing.Point(10, 70)
        Me.CC_HardwareRevision.Name = "CC_HardwareRevision"
        Me.CC_HardwareRevision.Size = New System.Drawing.Size(205, 20)
        Me.CC_HardwareRevision.TabIndex = 70
        '
        'CC_OptionCode_NotROnly
        '
        Me.CC_OptionCode_NotROnly._BoxColorIndex = 0
        Me.CC_OptionCode_NotROnly._BoxColors = CType(Nothing, System.Drawing.Color())
        Me.CC_OptionCode_NotROnly._ColorVisible = False
        Me.CC_OptionCode_NotROnly._Decimals = CType(0, Short)
        Me.CC_OptionCode_NotROnly._LabelText = "Option Code"
        Me.CC_OptionCode_NotROnly._Multiplier = CType(1, Short)
        Me.CC_OptionCode_NotROnly._Text = ""
        Me.CC_OptionCode_NotROnly._TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.CC_OptionCode_NotROnly.Location = New System.Drawing.Point(10, 45)
        Me.CC_OptionCode_NotROnly.Name = "CC_OptionCode_NotROnly"
        Me.CC_OptionCode_NotROnly.Size = New System.Drawing.Size(205, 20)
        Me.CC_OptionCode_NotROnly.TabIndex = 66
        Me.CC_OptionCode_NotROnly.Visible = False
        '
        'CC_OptionCode
        '
        Me.CC_OptionCode._BoxColorIndex = 0
        Me.CC_OptionCode._BoxColors = CType(Nothing, System.Drawing.Color())
        Me.CC_OptionCode._ColorVisible = False
        Me.CC_OptionCode._LabelText = "Option Code"
        Me.CC_OptionCode._Text = ""
        Me.CC_OptionCode._TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CC_OptionCode._TextBackColor = System.Drawing.Color.White
        Me.CC_OptionCode.Location = New System.Drawing.Point(10, 45)
        Me.CC_OptionCode.Name = "CC_OptionCode"
        Me.CC_OptionCode.Size = New System.Drawing.Size(205, 20)
        Me.CC_OptionCode.TabIndex = 69
        '
        'CC_InstrumentCode_NotROnly
        '
        Me.CC_InstrumentCode_NotROnly._BoxColorIndex = 0
        Me.CC_InstrumentCode_NotROnly._BoxColors = New System.Drawing.Color(-1) {}
        Me.CC_InstrumentCode_NotROnly._ColorVisible = False
        Me.CC_InstrumentCode_NotROnly._Decimals = CType(0, Short)
        Me.CC_InstrumentCode_NotROnly._LabelText = "Instrument Code"
        Me.CC_InstrumentCode_NotROnly._Multiplier = CType(1, Short)
        Me.CC_InstrumentCode_NotROnly._Text = ""
        Me.CC_InstrumentCode_NotROnly._TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.CC_InstrumentCode_NotROnly.Location = New System.Drawing.Point(10, 20)
        Me.CC_InstrumentCode_NotROnly.Name = "CC_InstrumentCode_NotROnly"
        Me.CC_InstrumentCode_NotROnly.Size = New System.Drawing.Size(205, 20)
        Me.CC_InstrumentCode_NotROnly.TabIndex = 65
        Me.CC_InstrumentCode_NotROnly.Visible = False
        '
        'CC_InstrumentCode
        '
        Me.CC_InstrumentCode._BoxColorIndex = 0
        Me.CC_InstrumentCode._BoxColors = CType(Nothing, System.Drawing.Color())
        Me.CC_InstrumentCode._ColorVisible = False
        Me.CC_InstrumentCode._LabelText = "Instrument Code"
        Me.CC_InstrumentCode._Text = ""
        Me.CC_InstrumentCode._TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CC_InstrumentCode._TextBackColor = System.Drawing.Color.White
        Me.CC_InstrumentCode.Location = New System.Drawing.Point(10, 20)
        Me.CC_InstrumentCode.Name = "CC_InstrumentCode"
        Me.CC_InstrumentCode.Size = New System.Drawing.Size(205, 20)
        Me.CC_InstrumentCode.TabIndex = 68
        '
        'GR_Buttons
        '
        Me.GR_Buttons.Controls.Add(Me.BT_Ok)
        Me.GR_Buttons.Location = New System.Drawing.Point(5, 135)
        Me.GR_Buttons.Name = "GR_Buttons"
        Me.GR_Buttons.Size = New System.Drawing.Size(225, 50)
        Me.GR_Buttons.TabIndex = 64
        Me.GR_Buttons.TabStop = False
        '
        'BT_Ok
        '
        Me.BT_Ok.Location = New System.Drawing.Point(70, 15)
        Me.BT_Ok.Name = "BT_Ok"
        Me.BT_Ok.Size = New System.Drawing.Size(85, 25)
        Me.BT_Ok.TabIndex = 2
        Me.BT_Ok.Text = "Ok"
        Me.BT_Ok.UseVisualStyleBackColor = True
        '
        'FormIdentify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(233, 195)
        Me.ControlBox = False
        Me.Controls.Add(Me.GR_Buttons)
        Me.Controls.Add(Me.GR_Identification)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormIdentify"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Module Identification"
        Me.GR_Identification.ResumeLayout(False)
        Me.GR_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GR_Identification As System.Windows.Forms.GroupBox
    Friend WithEvents CC_SoftwareRevision As CommonDll.CC_TextBoxRO
    Friend WithEvents CC_HardwareRevision As CommonDll.CC_TextBoxRO
    Friend WithEvents CC_OptionCode As CommonDll.CC_TextBoxRO
    Friend WithEvents CC_InstrumentCode As CommonDll.CC_TextBoxRO
    Friend WithEvents GR_Buttons As System.Windows.Forms.GroupBox
    Friend WithEvents BT_Ok As System.Windows.Forms.Button
    Friend WithEvents CC_InstrumentCode_NotROnly As CommonDll.CC_TextBox
    Friend WithEvents CC_OptionCode_NotROnly As CommonDll.CC_TextBox
    Friend WithEvents CC_HardwareRevision_NotROnly As CommonDll.CC_TextBox
    Friend WithEvents CC_SoftwareRevision_NotROnly As CommonDll.CC_TextBox
End Class
