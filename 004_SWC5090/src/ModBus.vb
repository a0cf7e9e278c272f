' Loads a saved configuration file and moves configuration to and from a connected module, for
' three communication types. Loading checks a key string, reads the info blocks that match
' CommunicationType, sets CurrentSoftCode, and then hands the rest of the stream to CurrentPanel.
' The two module-reading routines share one flow: open the port, optionally confirm a reload, read
' the identity block, check the device and model, read the panel data, then refresh the main form.
' WriteOnModule calls the panel writer for the current type and clears the change flags only when
' that writer succeeds. All state is shared through globals such as AnyChange, Star,
' D5000ModelIndex and the FormMain controls.
Imports System.IO
Imports CommonDll
Imports CommonDll.General
Imports CommonDll.ASCII

Public Class ModBus
    Public Function ReadconfigurationFromFile(ByVal Panel As Object) As Boolean
        Dim Buffer As String = ""
        Dim RDR As BinaryReader = Nothing
        Try
            ' FileMode.Open throws if the file does not exist. The Catch below then reports the
            ' message and returns False.
            RDR = New BinaryReader(File.Open(CommonDll.General.FileName, FileMode.Open))
            Buffer = RDR.ReadString
            ' The file is rejected only when its key differs and the text from character 35 on,
            ' with dots removed, compares greater than the same part of ConfigFileKey. A differing
            ' key whose tail compares lower or equal is accepted. Because And does not
            ' short-circuit, both sides are always evaluated.
            If (Buffer <> ConfigFileKey) And (Mid(Buffer, 35).Replace(".", "") > Mid(ConfigFileKey, 35).Replace(".", "")) Then 'This is in case of OLD version
                MsgError("SWC5090 Configuration File Format Incorrect!")
                RDR.Close()
                Return False
            End If
            ' This second string is read only to move the stream past it. Its value is never used.
            Buffer = RDR.ReadString
            ' The blocks must be read in the order they were stored: ASCII and Group1 store the
            ' info block and then the Modbus settings block, Group2 stores only the info block.
            Select Case CommunicationType
                Case CommunicationEnum.ASCII
                    ModuleInfo.ReadFromFile(RDR)
                    ModbusInfo.ReadFromFile(RDR)
                    CurrentSoftCode = ModuleInfo.softcode.value
                Case CommunicationEnum.ModBus_Group1
                    ModbusInfo2.ReadFromFile(RDR)
                    ModbusCfg.ReadFromFile(RDR)
                    CurrentSoftCode = ModbusInfo2.swCode.value
                Case CommunicationEnum.ModBus_Group2
                    ModbusInfo3.ReadFromFile(RDR)
                    CurrentSoftCode = ModbusInfo3.swCode.value
            End Select
            ' CurrentPanel reads whatever follows the info blocks, so the reader must sit exactly
            ' after them. If CommunicationType matches no case, no info block is read and
            ' CurrentSoftCode keeps its earlier value.
            CurrentPanel.ReadFromFile(RDR) 'read all configuration file.
            RDR.Close()
        Catch ex As Exception
            MsgError(ex.Message)
            ' RDR is Nothing only when opening failed. Otherwise this releases the file handle
            ' after a read throws partway through.
            If Not IsNothing(RDR) Then RDR.Close()
            Return False
        End Try
        Return True
    End Function


    Public Sub ReadFromModule_Group1() ' Modbus
        Dim m_FormComSetup As New CommonDll.FormComSetup()
        ' These flags are cleared before any check. Star is set True only at the very end, so
        ' every early exit leaves it False and AnyChange False.
        AnyChange = False
        Star = False
        ReadModule = False
        FormMain.BT_Read.Enabled = False
        FormMain.BT_Write.Enabled = False
        m_FormComSetup.ModBus_InitializeComPort(0)
        ' A nonzero D5000ModelIndex means a module is already loaded. The user is asked before it
        ' is replaced, unless TestPhase or StartBtn is set. Declining re-enables both buttons and
        ' leaves the current data untouched.
        If D5000ModelIndex > 0 Then
            If (Not TestPhase) And Not StartBtn Then
                If Not AskModuleReload("Configuration will be reloaded from Module!") Then
                    FormMain.BT_Read.Enabled = True
                    FormMain.BT_Write.Enabled = True
                    Exit Sub
                End If
            End If
            FormMain.Refresh()
        End If
        FormMain.Refresh()
        FormMain.LB_Info.Visible = False
        FormMain.WaitingPanel.Visible = True
        FormMain.WaitingPanel.Refresh()
        ' On a failed serial read, the model index is reset to 0, so the next read attempt skips
        ' the reload prompt.
        If Not ModbusInfo2.ReadSerial() Then
            MsgError("Communication Error")
            D5000ModelIndex = 0
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ' Any gmCode other than 18253 rejects the device. D5000ModelIndex keeps its previous value
        ' on this path.
        If ModbusInfo2.gmCode.value <> 18253 Then
            MsgError("Not a GM Device")
            FormMain.MainPanelSetup()
            FormMain.WaitingPanel.Visible = False
            Exit Sub
        End If

        If Not MODBUS_SupportedModelType_Group1() Then
            MsgError("Not a supported Module Type ")
            FormMain.MainPanelSetup()
            Exit Sub
        End If
        ' instCode becomes the model index only after the model check passes, so
        ' Pnl_Revision_Group1 and MainPanelSetup see the new model.
        D5000ModelIndex = ModbusInfo2.instCode.value
        ' Clearing ModuleFileName detaches the data read from the module from any previously
        ' opened file.
        ModuleFileName = ""
        If Not MODBUS_Panel.Pnl_Revision_Group1("Barrier") Then
            MsgError("Communication Error")
            D5000ModelIndex = 0
            FormMain.MainPanelSetup()
            Exit Sub
        End If


        FormMain.MainPanelSetup()
        AnyChange = False
        FormMain.UpdateTitle()
        FormMain.MN_ModuleIdentify.Enabled = True
        FormMain.BT_Read.Enabled = True
        FormMain.BT_Write.Enabled = True
        FormMain.MN_FilePreview.Enabled = True
        FormMain.MN_FilePrint.Enabled = True
        Star = True
        FormMain.WaitingPanel.Visible = False
        ' When StartBtn is set, the read completes silently.
        If Not StartBtn Then MsgBox("Configuration read successfully ")

    End Sub

    ''' <summary>
    ''' Follows the same sequence as ReadFromModule_Group1, using ModbusInfo3,
    ''' MODBUS_SupportedModelType_Group2 and Pnl_Revision_Group2 instead.
    ''' </summary>
    Public Sub ReadFromModule_Group2() ' Modbus
        Dim m_FormComSetup As New CommonDll.FormComSetup()
        AnyChange = False
        Star = False
        ReadModule = False
        FormMain.BT_Read.Enabled = False
        FormMain.BT_Write.Enabled = False
        m_FormComSetup.ModBus_InitializeComPort(0)
        If D5000ModelIndex > 0 Then
            If (Not TestPhase) And Not StartBtn Then
                If Not AskModuleReload("Configuration will be reloaded from Module!") Then
                    FormMain.BT_Read.Enabled = True
                    FormMain.BT_Write.Enabled = True
                    Exit Sub
                End If
            End If
            FormMain.Refresh()
        End If
        FormMain.Refresh()
        FormMain.LB_Info.Visible = False
        FormMain.WaitingPanel.Visible = True
        FormMain.WaitingPanel.Refresh()
        If Not ModbusInfo3.ReadSerial() Then
            MsgError("Communication Error")
            D5000ModelIndex = 0
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        If ModbusInfo3.gmCode.value <> 18253 Then
            MsgError("Not a GM Device")
            FormMain.MainPanelSetup()
            FormMain.WaitingPanel.Visible = False
            Exit Sub
        End If

        If Not MODBUS_SupportedModelType_Group2() Then
            MsgError("Not a supported Module Type ")
            FormMain.MainPanelSetup()
            Exit Sub
        End If
        D5000ModelIndex = ModbusInfo3.instCode.value
        ModuleFileName = ""
        If Not MODBUS_Panel.Pnl_Revision_Group2("Barrier") Then
            MsgError("Communication Error")
            D5000ModelIndex = 0
            FormMain.MainPanelSetup()
            Exit Sub
        End If


        FormMain.MainPanelSetup()
        AnyChange = False
        FormMain.UpdateTitle()
        FormMain.MN_ModuleIdentify.Enabled = True
        FormMain.BT_Read.Enabled = True
        FormMain.BT_Write.Enabled = True
        FormMain.MN_FilePreview.Enabled = True
        FormMain.MN_FilePrint.Enabled = True
        Star = True
        FormMain.WaitingPanel.Visible = False
        If Not StartBtn Then MsgBox("Configuration read successfully ")


    End Sub


    Public Sub WriteOnModule()
        If (SelectedPwd <> 1) AndAlso Not MsgYesNo("Module Configuration will be rewritten!" & vbNewLine & " Proceed?") Then
            FormMain.BT_Read.Enabled = True
            FormMain.BT_Write.Enabled = True
            Exit Sub
        End If
        FormMain.Refresh()
        FormMain.WritingPanel.Visible = True
        FormMain.WritingPanel.Refresh()
        Select Case CommunicationType
            Case CommunicationEnum.ASCII
                ' A failed write hides the panel and re-enables CurrentPanel but leaves AnyChange
                ' and WriteModule unchanged, so the unsaved state remains.
                If Not ASCII_Panel.Pnl_Write("Module") Then
                    FormMain.WritingPanel.Visible = False
                    CurrentPanel.Enabled = True
                    Exit Sub
                End If
            Case CommunicationEnum.ModBus_Group1
                If Not MODBUS_Panel.Pnl_Write_Group1("Module") Then
                    FormMain.WritingPanel.Visible = False
                    CurrentPanel.Enabled = True
                    Exit Sub
                End If
            Case CommunicationEnum.ModBus_Group2
                If Not MODBUS_Panel.Pnl_Write_Group2("Module") Then
                    FormMain.WritingPanel.Visible = False
                    CurrentPanel.Enabled = True
                    Exit Sub
                End If
        End Select
        ' This is reached after a successful write. It is also reached when CommunicationType
        ' matches no case, in which case nothing was written but the flags are still cleared.
        AnyChange = False
        FormMain.UpdateTitle()
        WriteModule = False
        FormMain.WritingPanel.Visible = False
        If SelectedPwd <> 1 Then MsgBox("Configuration written successfully ")
    End Sub

End Class
