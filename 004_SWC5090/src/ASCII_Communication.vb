' Reads the identity of a module over the ASCII link and passes it to the ASCII panel chooser.
' ReadFromModule first initialises the COM port and, when a model is already loaded outside the
' test phase and the start button, asks before reloading. It then reads ModuleInfo, refuses a GM
' code other than 18253 or an unsupported instrument code, and lets ASCII_Panel.Pnl_Revision
' choose the panel.
Imports CommonDll
Imports CommonDll.General
Imports CommonDll.ASCII

''' <summary>
''' The ASCII twin of ModBus: its file read and its write follow CommunicationType, so they serve
''' ASCII modules as they are; the read from the module asks over the ASCII link.
''' </summary>
Public Class ASCII_Communication
    Inherits ModBus

    Public Sub ReadFromModule()
        Dim m_FormComSetup As New CommonDll.FormComSetup()
        AnyChange = False
        Star = False
        ReadModule = False
        ' Read and Write stay disabled until the read succeeds; only a declined reload turns them
        ' back on before exiting.
        FormMain.BT_Read.Enabled = False
        FormMain.BT_Write.Enabled = False
        m_FormComSetup.ASCII_InitializeComPort()
        If D5000ModelIndex > 0 Then
            If (Not TestPhase) And Not StartBtn Then
                If Not AskModuleReload("Configuration will be reloaded from Module!") Then
                    FormMain.BT_Read.Enabled = True
                    FormMain.BT_Write.Enabled = True
                    Exit Sub
                End If
            End If
        End If
        FormMain.Refresh()
        FormMain.LB_Info.Visible = False
        FormMain.WaitingPanel.Visible = True
        FormMain.WaitingPanel.Refresh()
        If Not ModuleInfo.ReadSerial() Then
            MsgError("Communication Error")
            ' Resetting the model index to 0 means the next read skips the reload question.
            D5000ModelIndex = 0
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        If ModuleInfo.gmcode.value <> 18253 Then
            MsgError("Not a GM Device")
            FormMain.MainPanelSetup()
            FormMain.WaitingPanel.Visible = False
            Exit Sub
        End If

        If Not ASCII_SupportedModelType() Then
            MsgError("Not a supported Module Type ")
            FormMain.MainPanelSetup()
            Exit Sub
        End If
        ModuleFileName = ""
        If Not ASCII_Panel.Pnl_Revision("Barrier") Then
            MsgError("Communication Error")
            D5000ModelIndex = 0
            FormMain.MainPanelSetup()
            Exit Sub
        End If

        ' AnyChange is cleared again because the panel load may have set it.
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

End Class
