' Shows the connected module's instrument, option, hardware and software codes when the form
' loads. The active CommunicationType chooses where they are read from: ModuleInfo (formatted with
' ToStringFormat(0)) for ASCII, or the value fields of ModbusInfo2 or ModbusInfo3 for the two
' Modbus groups. The OK button closes the form.
#Region "IMPORTs"
Imports CommonDll
#End Region

''' <summary>
''' Module identification form
''' </summary>
Public Class FormIdentify
    ''' <summary>
    ''' Loads the Form. Shows the identification codes of the connected module
    ''' </summary>
    Private Sub FormIdentify_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' If CommunicationType matches none of the three cases, no code is written and the
        ' controls keep their design-time text.
        Select Case CommunicationType
            Case General.CommunicationEnum.ASCII
                Me.CC_InstrumentCode._Text = ModuleInfo.instcode.ToStringFormat(0)
                Me.CC_OptionCode._Text = ModuleInfo.optcode.ToStringFormat(0)
                Me.CC_HardwareRevision._Text = ModuleInfo.hardcode.ToStringFormat(0)
                Me.CC_SoftwareRevision._Text = ModuleInfo.softcode.ToStringFormat(0)
            Case General.CommunicationEnum.ModBus_Group1
                Me.CC_InstrumentCode._Text = ModbusInfo2.instCode.value
                ' An option code of UShort.MaxValue is shown as 0. For example, 65535 becomes 0,
                ' while 3 stays 3.
                If (ModbusInfo2.optCode.value = UShort.MaxValue) Then
                    Me.CC_OptionCode._Text = 0
                Else
                    Me.CC_OptionCode._Text = ModbusInfo2.optCode.value
                End If
                ' In the same way, a hardware code of 65535 is shown as revision 1.
                If (ModbusInfo2.hwCode.value = UShort.MaxValue) Then
                    Me.CC_HardwareRevision._Text = 1
                Else
                    Me.CC_HardwareRevision._Text = ModbusInfo2.hwCode.value
                End If

                Me.CC_SoftwareRevision._Text = ModbusInfo2.swCode.value
            ' This case uses the same substitutions as the group above, but reads ModbusInfo3.
            Case General.CommunicationEnum.ModBus_Group2
                Me.CC_InstrumentCode._Text = ModbusInfo3.instCode.value
                If (ModbusInfo3.optCode.value = UShort.MaxValue) Then
                    Me.CC_OptionCode._Text = 0
                Else
                    Me.CC_OptionCode._Text = ModbusInfo3.optCode.value
                End If
                If (ModbusInfo3.hwCode.value = UShort.MaxValue) Then
                    Me.CC_HardwareRevision._Text = 1
                Else
                    Me.CC_HardwareRevision._Text = ModbusInfo3.hwCode.value
                End If

                Me.CC_SoftwareRevision._Text = ModbusInfo3.swCode.value
        End Select


    End Sub
    ''' <summary>
    ''' Closes the form
    ''' </summary>
    Private Sub BT_Ok_Click(sender As System.Object, e As System.EventArgs) Handles BT_Ok.Click
        ' Closing only dismisses the form; nothing is written back to the module.
        Me.Close()
    End Sub

End Class
