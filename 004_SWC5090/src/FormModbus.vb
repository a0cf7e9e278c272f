''' <summary>
''' Edits the connected module's Modbus serial settings, which are held in the shared
''' CommonDll.General state: address, baud rate and frame format, plus write protection, termination
''' resistance and byte order on some models. On load the form shows only the controls that the
''' current model and its software code support, then adjusts the baud list. It then fills the
''' controls from ModbusInfo in ASCII mode or from ModbusCfg in ModBus_Group1 mode. On OK it
''' validates the address and rebuilds the format word from the combo indexes; BarrierModels then
''' adds the remaining bits, sends the settings through General.CurrentPanel and, for some models,
''' resets the module. Cancel closes without touching the shared values.
''' </summary>
Public Class FormModbus
    ''' <summary>
    ''' BaudRate_Init must run before the baud index is applied further down, because the stored
    ''' baud rate is an index into CB_Baud's item list.
    ''' </summary>
    Private Sub FormModbus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case CommonDll.General.D5000ModelIndex
            Case DevicesD_Module.D5060S_RevA,
                 DevicesD_Module.D5060S_RevB,
                 DevicesD_Module.D5060S_RevC,
                 DevicesD_Module.D5233QR
                ' The two complementary tests show the protection controls at software code 4 and
                ' above and hide them below 4, so the result never depends on the designer's
                ' default.
                If CommonDll.General.ModbusInfo2.swCode.value >= 4 Then
                    Me.CB_WR_PROTECTION.Visible = True
                    Me.LBL_WR_PROTECTION.Visible = True
                End If
                If CommonDll.General.ModbusInfo2.swCode.value < 4 Then
                    Me.CB_WR_PROTECTION.Visible = False
                    Me.LBL_WR_PROTECTION.Visible = False
                End If
            Case DevicesD_Module.D5100Q
                If CommonDll.General.ModbusInfo2.swCode.value >= 5 Then          '20140321
                    Me.CB_WR_PROTECTION.Visible = True
                    Me.LBL_WR_PROTECTION.Visible = True
                End If
                If CommonDll.General.ModbusInfo2.swCode.value < 5 Then          '20140321
                    Me.CB_WR_PROTECTION.Visible = False
                    Me.LBL_WR_PROTECTION.Visible = False
                End If
            Case DevicesD_Module.D5212Q
                If CommonDll.General.ModbusInfo2.swCode.value >= 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = True
                    Me.LBL_WR_PROTECTION.Visible = True
                End If
                If CommonDll.General.ModbusInfo2.swCode.value < 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = False
                    Me.LBL_WR_PROTECTION.Visible = False
                End If
            Case DevicesD_Module.D5220T
                If CommonDll.General.ModbusInfo2.swCode.value >= 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = True
                    Me.LBL_WR_PROTECTION.Visible = True
                End If
                If CommonDll.General.ModbusInfo2.swCode.value < 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = False
                    Me.LBL_WR_PROTECTION.Visible = False
                End If
            Case DevicesD_Module.D5232QR
                If CommonDll.General.ModbusInfo2.swCode.value >= 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = True
                    Me.LBL_WR_PROTECTION.Visible = True
                End If
                If CommonDll.General.ModbusInfo2.swCode.value < 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = False
                    Me.LBL_WR_PROTECTION.Visible = False
                End If
            Case DevicesD_Module.D5240T
                ' For D5240T the gate reads ModuleInfo.softcode, not ModbusInfo2.swCode as the
                ' other models do.
                If CommonDll.General.ModuleInfo.softcode.value >= 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = True
                    Me.LBL_WR_PROTECTION.Visible = True
                End If
                If CommonDll.General.ModuleInfo.softcode.value < 1 Then          '19980113
                    Me.CB_WR_PROTECTION.Visible = False
                    Me.LBL_WR_PROTECTION.Visible = False
                End If
            ' Models not listed never offer write protection.
            Case Else
                Me.CB_WR_PROTECTION.Visible = False
                Me.LBL_WR_PROTECTION.Visible = False
        End Select

        '20130303------>
        If CommonDll.General.D5000ModelIndex > DevicesD_Module.D5238 _
            Or ((CommonDll.General.D5000ModelIndex = DevicesD_Module.D5237 _
            Or CommonDll.General.D5000ModelIndex = DevicesD_Module.D5238) _
            And CommonDll.General.ModuleInfo.softcode.value > 0) Then

            ' The condition above relies on the numeric order of DevicesD_Module: any model valued
            ' above D5238 qualifies, while D5237 and D5238 also need a nonzero software code. When
            ' the condition fails, these four controls keep whatever visibility they already had.
            Me.CB_Termination_Resistance.Visible = True
            Me.CB_BigLittleEndian.Visible = True
            Me.lbl_Endianness.Visible = True
            Me.Lbl_TermRes.Visible = True
        End If
        '<------20130303

        BaudRate_Init()

        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                Me.TX_Address.Text = CommonDll.General.ModbusInfo.address.ToStringFormat(0)
                ' The stored baud rate is an item index, not a rate. After BaudRate_Init removes
                ' 115200 for D5240T, a stored index that no longer fits the shorter list would
                ' make this assignment throw.
                Me.CB_Baud.SelectedIndex = CType(CommonDll.General.ModbusInfo.baudrate.value, Integer)
                ' The format word packs the frame format in bits 0-1, termination resistance in
                ' bit 2, byte order in bit 3 and write protection in bit 4. For example 13 (binary
                ' 1101) gives format 1, termination 1 and endianness 1.
                Me.CB_Format.SelectedIndex = CommonDll.General.ModbusInfo.format.value And 3
                Me.CB_Termination_Resistance.SelectedIndex = (CommonDll.General.ModbusInfo.format.value And 4) >> 2
                Me.CB_BigLittleEndian.SelectedIndex = (CommonDll.General.ModbusInfo.format.value And 8) >> 3
                Select Case CommonDll.General.D5000ModelIndex
                    Case DevicesD_Module.D5240T
                        If CommonDll.General.ModuleInfo.softcode.value < 1 Then
                            Exit Select
                        End If
                        ' Exit Select above leaves only this inner Select, so a D5240T below
                        ' software code 1 keeps the protection box unset. Masking with 22 keeps
                        ' bits 1, 2 and 4, but the shift right by four drops bits 1 and 2, so only
                        ' bit 4 reaches the index: for example 22 And 22 = 22, and 22 >> 4 = 1.
                        Me.CB_WR_PROTECTION.SelectedIndex = (CommonDll.General.ModbusInfo.format.value And 22) >> 4
                    Case Else
                End Select
            Case General.CommunicationEnum.ModBus_Group1
                ' ModBus_Group1 reads the same bit layout from ModbusCfg instead of ModbusInfo.
                Me.TX_Address.Text = CommonDll.General.ModbusCfg.address.value
                Me.CB_Baud.SelectedIndex = CommonDll.General.ModbusCfg.baudrate.value
                Me.CB_Format.SelectedIndex = CommonDll.General.ModbusCfg.format.value And 3
                '20130312------>
                Me.CB_Termination_Resistance.SelectedIndex = (CommonDll.General.ModbusCfg.format.value And 4) >> 2
                Me.CB_BigLittleEndian.SelectedIndex = (CommonDll.General.ModbusCfg.format.value And 8) >> 3
                '<------20130312

                Select Case CommonDll.General.D5000ModelIndex
                    ' The protection index is loaded under the same software-code gates used for
                    ' visibility, except for D5220T and D5232QR, which load it unconditionally.
                    Case DevicesD_Module.D5060S_RevA,
                         DevicesD_Module.D5060S_RevB,
                         DevicesD_Module.D5060S_RevC,
                         DevicesD_Module.D5233QR
                        If CommonDll.General.ModbusInfo2.swCode.value >= 4 Then          '20140321
                            Me.CB_WR_PROTECTION.SelectedIndex = (CommonDll.General.ModbusCfg.format.value And 22) >> 4
                        End If
                    Case DevicesD_Module.D5100Q
                        If CommonDll.General.ModbusInfo2.swCode.value >= 5 Then          '20140321
                            Me.CB_WR_PROTECTION.SelectedIndex = (CommonDll.General.ModbusCfg.format.value And 22) >> 4
                        End If

                    Case DevicesD_Module.D5212Q
                        If CommonDll.General.ModbusInfo2.swCode.value >= 1 Then          '19980113
                            Me.CB_WR_PROTECTION.SelectedIndex = (CommonDll.General.ModbusCfg.format.value And 22) >> 4
                        End If
                    Case DevicesD_Module.D5220T
                        Me.CB_WR_PROTECTION.SelectedIndex = (CommonDll.General.ModbusCfg.format.value And 22) >> 4
                    Case DevicesD_Module.D5232QR
                        Me.CB_WR_PROTECTION.SelectedIndex = (CommonDll.General.ModbusCfg.format.value And 22) >> 4
                    ' The D5072 variants have an empty case, so the protection box stays as it is.
                    Case DevicesD_Module.D5072_73,
                         DevicesD_Module.D5072S_099,
                         DevicesD_Module.D5072SD_087
                    Case Else
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Accepts the address only when the text is numeric, contains the separator the culture does
    ''' not use for decimals, has no fractional part and lies in range. In a culture whose decimal
    ''' separator is a point, "12,5" is refused, and "12.5" converts to 12.5, which differs from
    ''' Int(12.5) = 12 and is also refused.
    ''' </summary>
    Private Function AddressCheckValid() As Boolean
        Dim IntParam As Double
        Dim ChDec As Char
        ' ChDec ends up as the separator the current culture does not use for decimals, so a comma
        ' is refused where a point is the decimal separator, and a point where a comma is.
        ChDec = CType(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, Char)
        If CStr(ChDec) = "," Then
            ChDec = "."
        Else
            ChDec = ","
        End If

        If IsNothing(TX_Address.Text) Then
            Return (False)
        End If

        If Not CommonDll.General.IsNumber(TX_Address.Text) Then
            Return (False)
        End If

        If InStr(TX_Address.Text, CStr(ChDec)) > 0 Then
            Return (False)
        End If

        IntParam = CType(TX_Address.Text, Double)
        If Int(IntParam) <> IntParam Then
            Return (False)
        End If

        If IntParam < 1 Or IntParam > 247 Then    '1	<=>	247
            Return (False)
        Else
            Return (True)
        End If
    End Function
    ''' <summary>
    ''' On an invalid address the error is shown, the text is reset to 1 and the dialog stays open,
    ''' so no shared value is changed.
    ''' </summary>
    Private Sub BT_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Ok.Click
        If Not AddressCheckValid() Then
            CommonDll.ASCII.MsgError("Modbus Address must be an integer between 1 and 247")
            TX_Address.Text = CStr(1)
            Exit Sub
        End If

        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                CommonDll.General.ModbusInfo.address.value = CType(TX_Address.Text, UInteger)
                CommonDll.General.ModbusInfo.baudrate.value = CType(CB_Baud.SelectedIndex, UInteger)
                ' Assigning the format with = discards the bits loaded earlier. The += additions
                ' below and in Modbus_settings then build on the bare frame-format index, so each
                ' OK rebuilds the word from the current combo choices.
                CommonDll.General.ModbusInfo.format.value = CType(CB_Format.SelectedIndex, UInteger)
                Select Case CommonDll.General.D5000ModelIndex
                    Case DevicesD_Module.D5240T

                        If CommonDll.General.ModuleInfo.softcode.value < 1 Then
                            Exit Select
                        End If
                        ' Write protection goes into bit 4: index 1 adds 16, so format 2 with
                        ' protection on becomes 18.
                        CommonDll.General.ModbusInfo.format.value += CB_WR_PROTECTION.SelectedIndex * 16
                    Case Else
                End Select
            Case General.CommunicationEnum.ModBus_Group1
                ' ModBus_Group1 stores into the UInt16 fields of ModbusCfg, with per-model
                ' protection gates matching those used when loading.
                CommonDll.General.ModbusCfg.address.value = CType(TX_Address.Text, UInt16)
                CommonDll.General.ModbusCfg.baudrate.value = CType(CB_Baud.SelectedIndex, UInt16)
                CommonDll.General.ModbusCfg.format.value = CType(CB_Format.SelectedIndex, UInt16)
                Select Case CommonDll.General.D5000ModelIndex
                    Case DevicesD_Module.D5060S_RevA,
                         DevicesD_Module.D5060S_RevB,
                         DevicesD_Module.D5060S_RevC,
                         DevicesD_Module.D5233QR
                        If CommonDll.General.ModbusInfo2.swCode.value >= 4 Then           '19990217
                            CommonDll.General.ModbusCfg.format.value += CB_WR_PROTECTION.SelectedIndex * 16
                        End If

                    Case DevicesD_Module.D5100Q
                        If CommonDll.General.ModbusInfo2.swCode.value >= 5 Then           '19990217
                            CommonDll.General.ModbusCfg.format.value += CB_WR_PROTECTION.SelectedIndex * 16
                        End If
                    Case DevicesD_Module.D5212Q
                        If CommonDll.General.ModbusInfo2.swCode.value >= 1 Then           '19980113
                            CommonDll.General.ModbusCfg.format.value += CB_WR_PROTECTION.SelectedIndex * 16
                        End If
                    Case DevicesD_Module.D5220T
                        CommonDll.General.ModbusCfg.format.value += CB_WR_PROTECTION.SelectedIndex * 16
                    Case DevicesD_Module.D5232QR
                        CommonDll.General.ModbusCfg.format.value += CB_WR_PROTECTION.SelectedIndex * 16

                    Case DevicesD_Module.D5072_73
                    Case DevicesD_Module.D5072S_099
                    Case DevicesD_Module.D5072SD_087
                End Select
        End Select
        ' BarrierModels must follow the assignments above, because it adds the termination and
        ' byte-order bits on top of them and then sends the finished values. A communication error
        ' inside it is only reported in a message box, and the dialog still closes with OK.
        BarrierModels()
        Me.DialogResult = DialogResult.OK         'End modal dialog.
        Me.Close()                                'Send Close to parent form.
    End Sub
    Private Sub BT_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Cancel.Click
        Me.DialogResult = DialogResult.Cancel     'End modal dialog.
        Me.Close()                                'Send Close to parent form.
    End Sub
    ''' <summary>
    ''' Chooses, per model and mode, whether the termination and byte-order bits are added (Skip)
    ''' and which reset, if any, follows the write.
    ''' </summary>
    Private Sub BarrierModels()
        Select Case CommonDll.General.D5000ModelIndex
            Case DevicesD_Module.D5237, DevicesD_Module.D5238, DevicesD_Module.D5072S_099
                ' For D5237, D5238 and D5072S_099, a software code matching none of the three
                ' cases sends nothing and adds no bits.
                Select Case CommonDll.General.ModuleInfo.softcode.value
                    ' SOFTBARRIER writes the settings without the termination and byte-order bits.
                    Case D5237_Functionality.SOFTBARRIER
                        Modbus_settings(True)
                    Case D5237_Functionality.SOFTBARRIER_EXT
                        Modbus_settings(False)
                    Case D5237_Functionality._INTELLEGENT_REPEATER
                        Modbus_settings(False)
                        Modbus_reset(DeviceCmd_Modbus.RESET_SINGLE_MODULE)
                End Select
            Case DevicesD_Module.D5236, DevicesD_Module.D5240T
                Modbus_settings(False)
                Modbus_reset(DeviceCmd_Modbus.RESET_SINGLE_MODULE)
            ' D5060S revisions reset all modules only in ModBus_Group1 mode; in any other mode
            ' they just write the settings.
            Case DevicesD_Module.D5060S_RevA,
                 DevicesD_Module.D5060S_RevB,
                 DevicesD_Module.D5060S_RevC
                Select Case General.CommunicationType
                    Case General.CommunicationEnum.ModBus_Group1
                        Modbus_settings(False)
                        Modbus_reset(DeviceCmd_Modbus.RESET_ALL_MODULES)
                    Case Else
                        Modbus_settings(False)
                End Select
            ' D5212Q resets only its TX service, and only in ModBus_Group1 mode.
            Case DevicesD_Module.D5212Q
                Select Case General.CommunicationType
                    Case General.CommunicationEnum.ModBus_Group1
                        Modbus_settings(False)
                        Modbus_reset(DeviceCmd_Modbus.RESET_TX_SERVICE)   '20160801
                    Case Else
                        Modbus_settings(False)
                End Select
            Case Else
                Modbus_settings(False)
        End Select
    End Sub

    ''' <summary>
    ''' Skip leaves bits 2 and 3 out of the format word. When MainComPort is Nothing, the values
    ''' stay only in the shared state and nothing is sent.
    ''' </summary>
    Private Sub Modbus_settings(ByVal Skip As Boolean)
        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                If Not Skip Then
                    If CB_Termination_Resistance.SelectedIndex = 0 Then
                        ' The branches that add 0 keep the bit clear. For example format 1 with
                        ' termination on and byte-order index 0 becomes 5.
                        CommonDll.General.ModbusInfo.format.value += 0                            '20130312
                    Else
                        CommonDll.General.ModbusInfo.format.value += 4                            '20130312
                    End If

                    If CB_BigLittleEndian.SelectedIndex = 0 Then
                        CommonDll.General.ModbusInfo.format.value += 0                            '20130312
                    Else
                        CommonDll.General.ModbusInfo.format.value += 8                            '20130312
                    End If
                End If
                If CommonDll.General.MainComPort Is Nothing Then
                    Exit Sub
                End If
                Dim mod_addr As Integer
                mod_addr = CommonDll.General.MODBUS_ADDR + DeviceCmd_Modbus.Modbus_Format

                ' In ASCII mode the write must succeed before ModuleEepromStore is attempted. A
                ' failed write shows an error and skips both the store and the pause.
                If Not General.CurrentPanel.ModBusWriteToSerial() Then
                    CommonDll.ASCII.MsgError(MSG_ERROR.COMMUNICATION_ERROR)
                    Exit Sub
                End If
                If Not General.CurrentPanel.ModuleEepromStore Then
                    CommonDll.ASCII.MsgError(MSG_ERROR.COMMUNICATION_ERROR)
                    Exit Sub
                End If
                ' The 200 ms pause separates this write from the reset that BarrierModels may
                ' issue next.
                Threading.Thread.Sleep(200)
            Case General.CommunicationEnum.ModBus_Group1
                If Not Skip Then
                    ' Multiplying the index sets the same bits as the ASCII branch: termination
                    ' index 1 adds 4, and byte-order index 1 adds 8.
                    CommonDll.General.ModbusCfg.format.value += CB_Termination_Resistance.SelectedIndex * 4
                    CommonDll.General.ModbusCfg.format.value += CB_BigLittleEndian.SelectedIndex * 8
                End If
                If CommonDll.General.MainComPort Is Nothing Then
                    Exit Sub
                End If
                ' The ModBus_Group1 branch writes ModbusCfg (address, baud rate, format) through the
                ' panel and makes no store call.
                If Not General.CurrentPanel.ModBusWriteToSerial() Then
                    CommonDll.ASCII.MsgError(MSG_ERROR.COMMUNICATION_ERROR)
                    Exit Sub
                End If
                Threading.Thread.Sleep(200)
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Sends a reset to the module. params chooses the kind of reset in ASCII mode; it is not used
    ''' in ModBus_Group1 mode, where the panel's MBus_initializtion is called instead.
    ''' </summary>
    Private Sub Modbus_reset(ByVal params As UInt16)
        If CommonDll.General.MainComPort Is Nothing Then
            Exit Sub
        End If
        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                ' The reset code is written as a 16-bit value to the address MODBUS_ADDR plus the
                ' Modbus_Reset offset.
                If Not CommonDll.ASCII.SerialWriteInt16(CommonDll.General.MODBUS_ADDR + DeviceCmd_Modbus.Modbus_Reset, params) Then
                    CommonDll.ASCII.MsgError(MSG_ERROR.COMMUNICATION_ERROR)
                    Exit Sub
                End If
            Case General.CommunicationEnum.ModBus_Group1
                If Not General.CurrentPanel.MBus_initializtion() Then
                    CommonDll.ASCII.MsgError(MSG_ERROR.COMMUNICATION_ERROR)
                    Exit Sub
                End If
        End Select
        ' The pause runs after a successful reset, and also when the mode is neither of the two,
        ' since only failures exit early.
        Threading.Thread.Sleep(200)
    End Sub
    ''' <summary>
    ''' Keeps the baud list in line with the model: D5240T never lists 115200, and any other model
    ''' gets it appended once if it is absent. Because the stored baud value is an index, the item
    ''' order here defines what each stored number means.
    ''' </summary>
    Private Sub BaudRate_Init()
        Select Case CommonDll.General.D5000ModelIndex
            Case DevicesD_Module.D5240T
                If Me.CB_Baud.Items.Contains("115200") Then
                    Me.CB_Baud.Items.RemoveAt(CB_Baud.Items.IndexOf(("115200")))
                End If
            Case Else
                If Not Me.CB_Baud.Items.Contains("115200") Then
                    Me.CB_Baud.Items.Add("115200")
                End If
        End Select

    End Sub
End Class
