' Runs the main form's module actions: writing a configuration to a connected module, reading it
' back, loading and saving configuration files, and shaping menus and buttons for the selected
' model. The shared General.CommunicationType decides in every action whether the ASCII objects or
' the ModBus group 1 or group 2 objects do the work. D5000ModelIndex decides which menu items
' MainPanelSetup shows. A write probes for devices in a fixed order before it opens the port and
' checks the module. Opening a file reads the header, validates the instrument code, sets the
' model index and revision panel, and then rebuilds the menus through MainPanelSetup.
Option Explicit On

Imports System
Imports System.IO
Imports CommonDll

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '***************************************************************************
    '  BT_WRITE_CLICK Checks the module to be programmed
    '   and then writes the configuration on it
    '***************************************************************************
    Private Sub BT_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Write.Click

        ' The FormComSetup instance is only used to reach its port-initialising methods; it is
        ' never shown or disposed in this handler.
        Dim ComputerPort As New FormComSetup() 'create a class

        '************************************************************************
        ' Disable the READ and WRITE buttons 
        '************************************************************************
        BT_Read.Enabled = False
        ' Both buttons stay disabled while probing and writing, so a second click cannot start
        ' another operation; every early exit below turns them back on.
        BT_Write.Enabled = False

        ' Marks the shared CommonDll state as a write before any probing or port work; this
        ' handler does not set it back.
        CommonDll.General.WriteModule = True

        '************************************************************************
        ' Evaluate what kind of Communication (ASCII or ModBus) to be used
        '************************************************************************
        General.CommunicationType = General.CommunicationEnum.None
        ' Probing order matters: ASCII is tried first, and the ModBus groups are probed only when
        ' no ASCII device answered. A device that answered both ways would therefore be treated as
        ' ASCII.
        If General.CommunicationType = General.CommunicationEnum.None Then
            If ASCII_Devices() Then
                General.CommunicationType = General.CommunicationEnum.ASCII
            End If
        End If
        ' Group 2 is probed only when group 1 fails, so after this block the link holds exactly
        ' one type or stays None.
        If General.CommunicationType = General.CommunicationEnum.None Then
            If ModBus_Devices_Group1() Then
                General.CommunicationType = General.CommunicationEnum.ModBus_Group1
            Else
                If ModBus_Devices_Group2() Then
                    General.CommunicationType = General.CommunicationEnum.ModBus_Group2
                End If
            End If
        End If

        ' When every probe fails, the write is abandoned and the buttons are restored; no port is
        ' initialised in that case.
        If General.CommunicationType = General.CommunicationEnum.None Then
            ASCII.MsgError("No device connected.")
            BT_Read.Enabled = True
            BT_Write.Enabled = True
            Exit Sub
        End If

        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII

                ' The port must be initialised before ModuleCheck, and ModuleCheck must pass
                ' before WriteOnModule; a failed check leaves the module untouched and re-enables
                ' the buttons.
                ComputerPort.ASCII_InitializeComPort()
                If ModuleCheck() = False Then
                    BT_Read.Enabled = True
                    BT_Write.Enabled = True
                    Exit Sub
                End If
                General.ASCII_Communication.WriteOnModule()

            Case General.CommunicationEnum.ModBus_Group1, General.CommunicationEnum.ModBus_Group2

                ' Both ModBus groups share one port setup, and the 0 is passed on unchanged to
                ' ModBus_InitializeComPort.
                ComputerPort.ModBus_InitializeComPort(0)
                If ModuleCheck() = False Then
                    BT_Read.Enabled = True
                    BT_Write.Enabled = True
                    Exit Sub
                End If
                ' Both ModBus groups use the same WriteOnModule call, so no group is passed in
                ' here.
                General.MODBUS_Communication.WriteOnModule()
        End Select


        '************************************************************************
        ' Enable the READ and WRITE buttons 
        '************************************************************************
        BT_Read.Enabled = True
        ' The buttons come back only on the path that reached a write call; the failure paths
        ' restored them earlier.
        BT_Write.Enabled = True

    End Sub

    '***************************************************************************
    ' Virtual Function to be fired from MenuBar and DockPanels
    '***************************************************************************
    Public Sub BtnVirtualClick()

        ' Btn_Read is held True for the whole read and is cleared only after the soft and option
        ' codes have been copied into General.
        Btn_Read = True

        'READ THE MODULE
        Select Case General.CommunicationType
            ' When CommunicationType is None, no branch runs, so CurrentSoftCode and Option_Code
            ' keep their previous values.
            Case General.CommunicationEnum.ASCII
                General.ASCII_Communication.ReadFromModule()
                ' ASCII codes come from ModuleInfo and need CInt, while the ModBus branches copy
                ' swCode and optCode straight from ModbusInfo2 or ModbusInfo3 for their group.
                General.CurrentSoftCode = CInt(ModuleInfo.softcode.value)
                General.Option_Code = CInt(ModuleInfo.optcode.value)
            Case General.CommunicationEnum.ModBus_Group1
                General.MODBUS_Communication.ReadFromModule_Group1()
                General.CurrentSoftCode = ModbusInfo2.swCode.value
                General.Option_Code = ModbusInfo2.optCode.value
            Case General.CommunicationEnum.ModBus_Group2
                General.MODBUS_Communication.ReadFromModule_Group2()
                General.CurrentSoftCode = ModbusInfo3.swCode.value
                General.Option_Code = ModbusInfo3.optCode.value
        End Select

        Btn_Read = False

    End Sub

    '***************************************************************************
    ' ReadFromSourceFunction, value passed by each posible source
    '  For auseb module ReadFromModule is the parameter
    '   that tells you if the Read from Module 
    '   is Valid or Invalid
    '   but for ReadFromFile always is true
    '  Asks for the need of read info from module if requiered
    '  Based on the idea that ReadFromModule 
    '  its a function with action and is not a variable (look Panels Scripts )
    '***************************************************************************
    Public Function FromSource(ByVal ReadFrom As String) As Boolean

        ' "Barrier" fails as soon as the current panel's ReadFromModule returns False. "File" runs
        ' the link's file reader. Any other string does nothing and returns True.
        If ReadFrom = "Barrier" Then
            If Not General.CurrentPanel.ReadFromModule Then
                FromSource = False
                Exit Function
            End If
        End If

        'Used to change default READ from file "RecordSWC5300_et.cfg" 
        '  on the Tree build
        If ReadFrom = "File" Then
            ' When SelectedPwd is 1, FileName is swapped for ReadCollCfg before the reader runs,
            ' so the file chosen earlier is ignored.
            If SelectedPwd = 1 Then
                FileName = ReadCollCfg
            End If
            ' With CommunicationType None, no branch runs, nothing is read, and the function still
            ' ends with True.
            Select Case General.CommunicationType
                Case General.CommunicationEnum.ASCII
                    ' The panel's ReadFromFile runs only after the link reader succeeds; a failed
                    ' read returns False and leaves the panel as it was.
                    If Not General.ASCII_Communication.ReadconfigurationFromFile(General.CurrentPanel) Then
                        FromSource = False
                        Exit Function
                    End If
                    General.CurrentPanel.ReadFromFile()
                Case General.CommunicationEnum.ModBus_Group1
                    If Not General.MODBUS_Communication.ReadconfigurationFromFile(General.CurrentPanel) Then
                        FromSource = False
                        Exit Function
                    End If
                    General.CurrentPanel.ReadFromFile()
                Case General.CommunicationEnum.ModBus_Group2
                    ' Group 2 uses the same ModBus reader as group 1; only the CommunicationType
                    ' value differs.
                    If Not General.MODBUS_Communication.ReadconfigurationFromFile(General.CurrentPanel) Then
                        FromSource = False
                        Exit Function
                    End If
                    General.CurrentPanel.ReadFromFile()
            End Select

        End If

        FromSource = True

    End Function

    '*********************************************************************
    ' If user choose LOAD FACTORY SETTINGS calls the subrutine according
    '  to the currentpanel
    '*********************************************************************
    Private Sub LoadFactorySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFactorySettings.Click

        ' Both ModBus groups share MODBUS_Item.Load_Settings; with no link selected the click does
        ' nothing.
        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                General.ASCII_Item.Load_Settings()
            Case General.CommunicationEnum.ModBus_Group1, General.CommunicationEnum.ModBus_Group2
                General.MODBUS_Item.Load_Settings()
        End Select

    End Sub


    '****************************************************************
    ' SETUP ALL SOFT , TOOLPANEL AND MAINPANEL ATTRIBUTES
    '****************************************************************
    Public Sub MainPanelSetup()
        'in case no module connected setup screen
        Select Case D5000ModelIndex
            ' Index 0 is the no-module state. Every other listed index first calls
            ' MainPanel_Obj_Settings and then picks its menu set; an index not listed only reaches
            ' UpdateTitle and the Save rule at the end.
            Case 0

                'this filter is created to avoid
                ' overwrite updated module configuration
                If SelectedPwd = 1 Then
                    ' With SelectedPwd 1 the current panel is kept and only the info label, Read
                    ' button and menu strip are hidden. Otherwise the form is reset to idle: the
                    ' file name is cleared and the panel is removed, disposed and set to Nothing.
                    LB_Info.Visible = False
                    BT_Read.Visible = False
                    MN_Main.Visible = False 'MENU STRIP OFF
                Else
                    LB_Info.Visible = True
                    BT_Read.Enabled = True
                    WaitingPanel.Visible = False
                    WritingPanel.Visible = False
                    CommonDll.General.ModuleFileName = ""
                    BarrierModel = "No Model"
                    Controls.Remove(General.CurrentPanel)
                    ' The Nothing check lets this reset run again after an earlier reset already
                    ' released the panel.
                    If General.CurrentPanel IsNot Nothing Then General.CurrentPanel.Dispose()
                    General.CurrentPanel = Nothing
                    Refresh()
                    ControlBox = True 'CLOSE BUTTON ON

                    ' Unchecks every model item; with index 0, no model item is checked again
                    ' afterwards.
                    Reset_ToolStripModuleMenu() 'restart to the beginig mark
                    UpdateTitle()
                    StatusText.Text = "Idle..."
                End If

                'BUTTON WRITE,MENU PREVIEW,PRINT AND SAVEAS AS DISABLED
                MN_FilePreview.Enabled = False
                MN_FilePrint.Enabled = False
                MN_FileSave.Enabled = False
                MN_FileSaveAs.Enabled = False

                BT_Write.Visible = False

                ' All eleven flags False hides every model-specific entry, including the ModBus
                ' and factory-settings items that MainPanel_Obj_Settings would show.
                MenuItem(False, False, False, False, False, False, False, False, False, False, False)
       
            ' Soft code 0 hides the advanced options, while 1 and 2 show them. Any other soft code
            ' makes no MenuItem call, so earlier visibility settings remain.
            Case 1, 2, 8 'Digital Paperless Recorder D5293S D5294S, and D5295S
                MainPanel_Obj_Settings()
                If ModuleInfo.softcode.value = 0 Then MenuItem(False, False, False, False, True, True, False, False, False, False, False)
                If ModuleInfo.softcode.value = 1 Then MenuItem(True, False, False, False, True, True, False, False, False, False, False)
                If ModuleInfo.softcode.value = 2 Then MenuItem(True, False, False, False, True, True, False, False, False, False, False)

            Case 3, 4, 5, 20 'Universal Strain Gauge Conditioner
                MainPanel_Obj_Settings()
                ' For ModBus group 1 the option code picks the set. For example, index 4 with
                ' option code 0 also shows output 2 calibration, where index 3 does not. Option
                ' codes 1 and 4 show only factory settings.
                If General.CommunicationType = General.CommunicationEnum.ModBus_Group1 Then
                    If D5000ModelIndex = 3 Then
                        ' Option codes not listed here make no MenuItem call, yet TemperatureScale
                        ' below still runs.
                        Select Case ModbusInfo2.optCode.value
                            Case 0
                                MenuItem(False, False, True, False, True, True, True, True, False, False, False)
                            Case 1 'D5072SD_087
                                MenuItem(False, False, False, False, False, True, False, False, False, False, False)
                            Case 4 'D5072SD_096
                                MenuItem(False, False, False, False, False, True, False, False, False, False, False)
                            Case 5
                                MenuItem(False, False, True, False, True, True, True, True, False, False, False)
                        End Select
                    ElseIf D5000ModelIndex = 4 Then
                        Select Case ModbusInfo2.optCode.value
                            Case 0 'D5072Ds
                                MenuItem(False, False, True, False, True, True, True, True, True, False, False)
                            Case 1 'D5072SD_087
                                MenuItem(False, False, False, False, False, True, False, False, False, False, False)
                            Case 4 'D5072SD_096
                                MenuItem(False, False, False, False, False, True, False, False, False, False, False)
                            Case 5
                                MenuItem(False, False, True, False, True, True, True, True, True, False, False)
                        End Select
                    ElseIf D5000ModelIndex = 5 Then
                        Select Case ModbusInfo2.optCode.value
                            Case 0
                                MenuItem(False, False, True, False, True, True, True, True, False, False, False)
                        End Select
                    ElseIf D5000ModelIndex = 20 Then
                        Select Case ModbusInfo2.optCode.value
                            Case 0
                                ' Index 20 differs from index 5 only in hiding the ModBus menu.
                                MenuItem(False, False, True, False, False, True, True, True, False, False, False)
                        End Select
                    End If
                    ' The ModBus temperature scale runs for every group 1 model in this case,
                    ' whatever its option code.
                    MODBUS_Item.TemperatureScale()
                Else
                    ' ASCII and group 2 both land here, with one fixed set and the ASCII
                    ' temperature scale.
                    MenuItem(False, False, True, False, True, True, False, False, False, False, False)
                    General.ASCII_Item.TemperatureScale()
                End If

            Case 6, 12 'D5231_Rev_6
                MainPanel_Obj_Settings()
                MenuItem(False, False, False, False, True, True, False, False, False, False, False)


            Case 16, 17 'D5232Q and D5233Q
                MainPanel_Obj_Settings()
                MenuItem(False, False, False, False, False, True, False, False, False, False, False)

            Case 11 'D5254S_Rev2
                MainPanel_Obj_Settings()
                MenuItem(False, False, False, False, True, True, False, False, False, False, True)

            Case 7 '5240T
                MainPanel_Obj_Settings()
                MenuItem(False, False, False, True, True, True, False, False, False, False, False)

            Case 9
                MainPanel_Obj_Settings()
                MenuItem(False, True, False, False, True, True, False, False, False, False, False)


            Case 21 'pulse input and dual relay
                MainPanel_Obj_Settings()
                MenuItem(False, False, False, False, False, True, False, False, False, False, False)

            Case 10
                MainPanel_Obj_Settings()
                ' Both branches show the same main items; only the output calibration submenu
                ' depends on the link, visible for ModBus group 1 and hidden otherwise. Strain
                ' gauge calibration is always shown.
                If General.CommunicationType = General.CommunicationEnum.ModBus_Group1 Then
                    MenuItem(False, True, False, False, True, True, False, False, False, True, False)
                    D5264S_SubMenuItems(True, True)
                Else
                    MenuItem(False, True, False, False, True, True, False, False, False, True, False)
                    D5264S_SubMenuItems(False, True)
                End If
            Case 13
                MainPanel_Obj_Settings()
                MenuItem(False, False, False, False, False, True, False, False, False, False, False)

        End Select

        ' Runs for every index, so for index 0 without SelectedPwd 1 the title is updated twice.
        UpdateTitle()

        ' This runs last and overrides Save. For example, an editor whose MN_file_menu(True)
        ' enabled Save still ends with Save disabled when ModuleFileName is "".
        If CommonDll.General.ModuleFileName <> "" Then
            MN_FileSave.Enabled = True
        Else
            MN_FileSave.Enabled = False
        End If

    End Sub

    Private Sub MainPanel_Obj_Settings()


        '**************************************************************
        'MAIN MENU BUTTONS
        ' - WRITE
        ' - LOAD FACTORY SETTINGS
        '**************************************************************
        If SessionRole = CommonDll.General.SessionRoleEnum.Editor Then
            ' Write is visible only to the Editor role; every other role gets it hidden.
            BT_Write.Visible = True
        Else
            BT_Write.Visible = False
        End If

        ' For index 0 all file items are disabled, and the next check turns Open back on for
        ' editors only.
        If D5000ModelIndex = 0 Then
            MN_file_menu(False)
        End If

        If D5000ModelIndex = 0 And SessionRole = CommonDll.General.SessionRoleEnum.Editor Then
            MN_FileOpen.Enabled = True
        End If

        'Menu File
        If D5000ModelIndex <> 0 And SessionRole = CommonDll.General.SessionRoleEnum.Reader Then
            MN_file_menu(False)
        End If

        If D5000ModelIndex <> 0 And SessionRole = CommonDll.General.SessionRoleEnum.Editor Then
            MN_file_menu(True)
        End If

        ' MainPanelSetup calls MenuItem after this routine, and its FactorySettings flag decides
        ' the final visibility.
        LoadFactorySettings.Visible = True

        '**************************************************************
        'SUB MENU BUTTONS
        ' MODBUS
        '**************************************************************
        ModbusMenu.Enabled = True

        '**************************************************************
        'INIT TOOL BARS PANELS
        '**************************************************************
        LB_Info.Visible = False
        WaitingPanel.Visible = False
        WritingPanel.Visible = False
        ' Marks the model item for the current link and index before the role update runs.
        Reset_ToolStripModuleMenu()

        ' UpdateRole runs after all buttons and menus are set.
        General.UpdateRole()

    End Sub


    ''' <summary>
    ''' Sets the five file items together; MainPanelSetup may later override Save according to
    ''' ModuleFileName.
    ''' </summary>
    Private Sub MN_file_menu(ByVal _Enabled As Boolean)

        MN_FilePreview.Enabled = _Enabled
        MN_FilePrint.Enabled = _Enabled
        MN_FileSave.Enabled = _Enabled
        MN_FileSaveAs.Enabled = _Enabled
        MN_FileOpen.Enabled = _Enabled

    End Sub

    ''' <summary>
    ''' Each flag sets Visible on exactly one item; the two D5072 output flags drive the
    ''' Output1Calibration and Output2Calibration items.
    ''' </summary>
    Private Sub MenuItem(ByVal AdvancedOptions As Boolean, _
                         ByVal InputRange As Boolean, _
                         ByVal TemperatureScale As Boolean, _
                         ByVal D5240T_Advanced As Boolean, _
                         ByVal ModbusItem As Boolean, _
                         ByVal FactorySettings As Boolean, _
                         ByVal D5072_Advanced As Boolean, _
                         ByVal D5072_Advanced_Out1 As Boolean, _
                         ByVal D5072_Advanced_Out2 As Boolean, _
                         ByVal D5264S_Advanced As Boolean, _
                         ByVal D5254S_Advanced As Boolean)

        MN_AdvancedOptions.Visible = AdvancedOptions
        MN_InputRange.Visible = InputRange
        TemperatureScaleMenu.Visible = TemperatureScale
        MN_AdvancedOptions_D5240T.Visible = D5240T_Advanced

        MN_AdvancedOptions_D5072R3.Visible = D5072_Advanced
        MN_AdvancedOptions_D5264S.Visible = D5264S_Advanced

        Output1Calibration.Visible = D5072_Advanced_Out1
        Output2Calibration.Visible = D5072_Advanced_Out2

        ModbusMenu.Visible = ModbusItem
        LoadFactorySettings.Visible = FactorySettings

        MN_AdvancedOptions_D5254S.Visible = D5254S_Advanced

    End Sub

    ''' <summary>
    ''' Controls the two calibration submenus for index 10 independently of MenuItem.
    ''' </summary>
    Private Sub D5264S_SubMenuItems(ByVal _OutputCalib As Boolean, ByVal _StrainCalib As Boolean)

        OutputCalibration.Visible = _OutputCalib
        StrainGaugeCalibration.Visible = _StrainCalib

    End Sub

    '************************************************************************
    ' - Resize The Custommized Ids and Buttons
    ' - WRITE and READ
    '************************************************************************
    Friend Sub ResizePanel()

        'Centering Info Lables
        LB_Info.Left = CInt((Me.ClientSize.Width - LB_Info.Width) / 2)
        ' Centres the label in the area between the menu strip and the status bar. For example,
        ' with client height 600, menu 24, status 22 and label 40, Top is 24 + (600 - 24 - 22 -
        ' 40) / 2 = 281.
        LB_Info.Top = CInt(MN_Main.Height + ((Me.ClientSize.Height - MN_Main.Height - StatusBar.Height - LB_Info.Height) / 2))

        'Set READ and Write Buttons
        BT_Read.Location = New Point(655, 3)
        BT_Write.Location = New Point(530, 3)

    End Sub


    '************************************************************************
    ' ENABLE THE MENU (TEST MAIN ACTIVITY)
    '************************************************************************
    Public Sub EnableMenu()

        ' Reverses DisableMenu: menu strip, Read, Write and the close box are turned back on
        ' together.
        MN_Main.Enabled = True

        BT_Read.Enabled = True
        BT_Write.Enabled = True

        ControlBox = True

    End Sub

    '************************************************************************
    ' DISABLE THE MENU (ENABLE TEST MAIN ACTIVITY)
    '************************************************************************
    Public Sub DisableMenu()

        ' Locks the menu, both buttons and the close box together, so the user cannot start
        ' another action or close the form while an activity runs.
        MN_Main.Enabled = False

        BT_Read.Enabled = False
        BT_Write.Enabled = False

        ControlBox = False

    End Sub

    '************************************************************************
    ' Exit APP
    '************************************************************************
    Private Sub MN_FileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_FileExit.Click

        ' Close goes through the form's normal closing events rather than ending the process
        ' directly.
        Me.Close()

    End Sub

    '************************************************************************
    ' Identify Module
    '************************************************************************
    Private Sub ModuleIdentify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_ModuleIdentify.Click

        Dim ModuleIdentify As New FormIdentify() 'create a class

        ' Shown modally; Dispose runs after the user closes the dialog because ShowDialog does not
        ' dispose the form.
        ModuleIdentify.ShowDialog()
        ModuleIdentify.Dispose()

    End Sub


    '************************************************************************
    ' MODBUS
    '************************************************************************
    Private Sub MN_Modbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModbusMenu.Click

        Dim modbus As New FormModbus() 'create a class

        ' Shown modally and disposed after closing.
        modbus.ShowDialog()
        modbus.Dispose()

    End Sub

    '************************************************************************
    ' Check For Updates
    '************************************************************************
    Private Sub MenuUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_Updates.Click

        'Check and download the update
        If DownloadUpdates.UpdateSoftware() Then

            'Close the App
            Me.Close()

        End If

    End Sub

    '*********************************************************************
    ' RESTART TO THE BEGINIG STATUS OVE THE MODULEMODEL TOOLSTRIPDROPDOWNMENU ITEMS
    '*********************************************************************
    Public Sub Reset_ToolStripModuleMenu()

        ' Every check is cleared first, so at most one model item is checked afterwards.
        For Each objectitem As ToolStripMenuItem In MN_ModuleModel.DropDownItems
            objectitem.Checked = False
        Next

        ' With CommunicationType None no branch runs, so all model items stay unchecked.
        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII

                ' For ASCII, index 0 checks nothing, and so does any index not listed.
                If D5000ModelIndex = 0 Then
                Else
                    If D5000ModelIndex = 1 Then 'Digital Paperless Recorder D5293S
                        MN_ModuleModelD5293S.Checked = True
                    ElseIf D5000ModelIndex = 2 Then 'Digital Paperless Recorder D5294S
                        MN_ModuleModelD5294S.Checked = True
                    ElseIf D5000ModelIndex = 8 Then 'Digital Paperless Recorder D5295S
                        MN_ModuleModelD5295S.Checked = True
                    ElseIf D5000ModelIndex = 3 Then 'Universal Strain Gauge Conditioner D5072S
                        MN_ModuleModelD5072S.Checked = True
                    ElseIf D5000ModelIndex = 4 Then 'Universal Strain Gauge Conditioner D5072D
                        MN_ModuleModelD5072D.Checked = True
                    ElseIf D5000ModelIndex = 5 Then 'Universal Strain Gauge Conditioner with digital output/input D5273S
                        MN_ModuleModelD5273S.Checked = True
                    ElseIf D5000ModelIndex = 20 Then '5274S(Digital output)
                        MN_ModuleModelD5274S.Checked = True
                    ElseIf D5000ModelIndex = 6 Then 'Selectable Input Converter and Isolator Barrier D5231E
                        MN_ModuleModelD5231E.Checked = True
                    ElseIf D5000ModelIndex = 16 Then 'Dual HART/Relay Output D5232Q
                        MN_ModuleModelD5232Q.Checked = True
                    ElseIf D5000ModelIndex = 17 Then 'Dual HART/DC Output D5233Q
                        MN_ModuleModelD5233Q.Checked = True
                    ElseIf D5000ModelIndex = 10 Then 'D5264S
                        MN_ModuleModelD5264S.Checked = True
                    ElseIf D5000ModelIndex = 7 Then 'Digital Temperature Conditioner D5240T  
                        MN_ModuleModelD5240T.Checked = True
                    ElseIf D5000ModelIndex = 11 Then 'D5254S   
                        MN_ModuleModelD5254S.Checked = True
                    ElseIf D5000ModelIndex = 12 Then 'D5212Q
                        MN_ModuleModelD5212Q.Checked = True
                    End If
                End If

            Case General.CommunicationEnum.ModBus_Group1

                If D5000ModelIndex = 3 Then 'Universal Strain Gauge Conditioner
                    ' Option codes 2, 3 and any other value not listed leave no item checked,
                    ' because their Case branches are empty.
                    Select Case ModbusInfo2.optCode.value
                        Case 0
                            MN_ModuleModelD5072S.Checked = True
                        Case 1
                            MN_ModuleModelD5072S_087.Checked = True
                        Case 4
                            MN_ModuleModelD5072S_096.Checked = True
                        Case 2, 3
                        Case Else
                    End Select
                ElseIf D5000ModelIndex = 4 Then 'Universal Strain Gauge Conditioner
                    Select Case ModbusInfo2.optCode.value
                        Case 0
                            MN_ModuleModelD5072D.Checked = True
                        Case 1
                            MN_ModuleModelD5072D_087.Checked = True
                        Case 4
                            MN_ModuleModelD5072D_096.Checked = True
                        Case 2, 3
                        Case Else
                    End Select
                ElseIf D5000ModelIndex = 6 Then 'Selectable Input Converter and Isolator Barrier D5231E
                    MN_ModuleModelD5231E.Checked = True
                ElseIf D5000ModelIndex = 10 Then 'D5264S
                    MN_ModuleModelD5264S.Checked = True
                ElseIf D5000ModelIndex = 5 Then 'Universal Strain Gauge Conditioner with digital output/input D5273S 
                    MN_ModuleModelD5273S.Checked = True
                ElseIf D5000ModelIndex = 20 Then '5274S(Digital output)
                    MN_ModuleModelD5274S.Checked = True
                ElseIf D5000ModelIndex = 16 Then 'Dual HART/Relay Output D5232Q 
                    MN_ModuleModelD5232Q.Checked = True
                ElseIf D5000ModelIndex = 17 Then 'Dual HART/DC Output D5233Q 
                    MN_ModuleModelD5233Q.Checked = True
                ElseIf D5000ModelIndex = 21 Then 'D5060S
                    MN_ModuleModelD5060S.Checked = True
                End If

            ' Group 2 knows only index 13; any other index leaves every item unchecked.
            Case General.CommunicationEnum.ModBus_Group2

                If D5000ModelIndex = 13 Then 'D5700
                    MN_ModuleModel5700.Checked = True
                End If

        End Select

    End Sub


    '************************************************************************
    ' MENU PREVIEW ACTION
    '************************************************************************
    Private Sub MN_FilePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_FilePreview.Click

        'Used to change default Preview "ReportSWC530_et.cfg" 
        '  on the Main Menu Preview File or Print File
        CfgReport = 0

        ' Index 13 skips VarsFromScreen, so its preview is built from the panel's current values
        ' without copying the screen first.
        If D5000ModelIndex <> 13 Then
            'Available for ASCII and Modbus
            General.CurrentPanel.VarsFromScreen()
        End If

        ' CurrentPanel must already exist; the menu state from MainPanelSetup only enables Preview
        ' once a model is set.
        General.CurrentPanel.DocPreview(Me)

    End Sub

    '************************************************************************
    ' MENU PRINT ACTION
    '************************************************************************
    Private Sub MN_FilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_FilePrint.Click

        'Used to change default Preview "ReportSWC530_et.rtf" 
        '  on the Main Menu Preview File or Print File
        CfgReport = 0

        'Available for ASCII and Modbus
        If D5000ModelIndex <> 13 Then
            ' Screen values are copied into the panel before printing, except for index 13.
            General.CurrentPanel.VarsFromScreen()
        End If

        General.CurrentPanel.DocPrint()

        'Show Message If File Was Created
        MsgBox("File create successfully.")

    End Sub

    '************************************************************************
    ' OPEN MODULE CONFIGURATION FROM FILE
    '************************************************************************
    Private Sub MN_FileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_FileOpen.Click

        ' Kept Nothing until File.Open succeeds inside the Try.
        Dim reader As BinaryReader = Nothing

        OpenFileDialog1.Filter = "(*.cfg*)|*.cfg*"
        ' Clearing the name first means a cancelled dialog leaves FileName "", and the check below
        ' then ends the handler.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Open Contoso 5000 Series Module Configuration"

        ' The dialog result is not checked; only the returned file name decides what happens next.
        OpenFileDialog1.ShowDialog()

        FileName = ""
        FileName = OpenFileDialog1.FileName

        ' A cancelled dialog exits before any shared state is touched.
        If FileName = "" Then Exit Sub

        '***************************************************************************************************************
        ' The question "Reload from file?" is skipped when no module is selected
        '  or when DefaultSettings is true
        '***************************************************************************************************************
        If D5000ModelIndex <= 0 OrElse General.DefaultSettings OrElse General.AskModuleReload("Module Configuration will be reloaded from File!") Then

            ' These flags are cleared once the load goes ahead, so a cancelled dialog or a declined
            ' reload keeps the unsaved-change mark.
            AnyChange = False

            ' Btn_Read is raised and ReadModule and Star are lowered for the whole load; they are
            ' restored at the end only when a file is accepted.
            Btn_Read = True
            ReadModule = False
            Star = False

            '****************************************************************
            ' Evaluate the desired Comunication type with the instrument or file
            ' (a file refused below leaves the link of the configuration loaded)
            '****************************************************************
            Dim LoadedLink As General.CommunicationEnum = General.CommunicationType
            ' ASCII is only the starting assumption. The Select below acts on whatever value
            ' CommunicationType holds after the header has been read.
            General.CommunicationType = General.CommunicationEnum.ASCII

            '****************************************************************
            ' OPEN THE FILE IN A FLUSH TO USE CONFIG FILE READER ROUTINE
            '****************************************************************
            Try
                ' FileMode.Open requires an existing file. An open or read error is shown as a
                ' message box, and the file is then refused as below.
                reader = New BinaryReader(File.Open(FileName, FileMode.Open))
                ' A refused header restores the previous link and rebuilds the menus. The model
                ' index and ModuleFileName stay unchanged, and Btn_Read stays True and ReadModule
                ' and Star stay False.
                If Not ConfigFileReadHeader(reader) Then
                    General.CommunicationType = LoadedLink
                    MainPanelSetup()
                    Exit Sub
                End If
            Catch Excep As Exception
                MsgBox(Excep.Message)
                General.CommunicationType = LoadedLink
                MainPanelSetup()
                Exit Sub
            End Try

            Select Case General.CommunicationType

                Case General.CommunicationEnum.ASCII
                    '***************************************************************************************************
                    ' Because the ASCII module doesn't provide an ability to identify the inst code
                    ' This means the inst code must be read from the cfg file and be consistent with our standards
                    '***************************************************************************************************
                    If ModuleInfo.instcode.value < 1 Or ModuleInfo.instcode.value > 12 Then
                        ASCII.MsgError("Not a supported Module Type (code " & ModuleInfo.instcode.value & ")")
                        General.CommunicationType = LoadedLink
                        MainPanelSetup()
                        Exit Sub
                    End If
                    ' The model index is set only after validation, so the revision panel is
                    ' chosen from a code in range.
                    D5000ModelIndex = CInt(ModuleInfo.instcode.value)
                    General.Option_Code = CInt(ModuleInfo.optcode.value)
                    General.ASCII_Panel.Pnl_Revision("File")

                Case General.CommunicationEnum.ModBus_Group1
                    ' Group 1 accepts instrument codes 1 to 21.
                    If (ModbusInfo2.instCode.value < 1) Or (ModbusInfo2.instCode.value > 21) Then
                        ASCII.MsgError("Not a supported Module Type (code " & CStr(ModbusInfo2.instCode.value) & ")")
                        General.CommunicationType = LoadedLink
                        MainPanelSetup()
                        Exit Sub
                    End If
                    D5000ModelIndex = ModbusInfo2.instCode.value
                    General.Option_Code = ModbusInfo2.optCode.value
                    General.MODBUS_Panel.Pnl_Revision_Group1("File")

                Case General.CommunicationEnum.ModBus_Group2
                    ' Group 2 accepts instrument code 13 only.
                    If (ModbusInfo3.instCode.value <> 13) Then
                        ASCII.MsgError("Not a supported Module Type (code " & CStr(ModbusInfo3.instCode.value) & ")")
                        General.CommunicationType = LoadedLink
                        MainPanelSetup()
                        Exit Sub
                    End If
                    D5000ModelIndex = ModbusInfo3.instCode.value
                    General.Option_Code = ModbusInfo3.optCode.value
                    General.MODBUS_Panel.Pnl_Revision_Group2("File")

                    ' For group 2 the menus are built here and again after the shared steps below.
                    MainPanelSetup()

            End Select

            ' The file is the configuration's file only once it is loaded: a cancelled or refused
            ' Open leaves the name, and the file Save writes, as they were.
            ModuleFileName = FileName
            ' The model item is marked for the new link and index before MainPanelSetup rebuilds
            ' the menus.
            Call Reset_ToolStripModuleMenu()
            AnyChange = False
            UpdateTitle()
            MainPanelSetup()
            ' Module Identify becomes available once a configuration has been loaded from file.
            MN_ModuleIdentify.Enabled = True
            Btn_Read = False
            ReadModule = True ' This must be the last statement
            Star = True       ' This must be the last statement

        End If

    End Sub


    '************************************************************************
    ' MENU SAVE AS... ACTION
    '************************************************************************
    Private Sub MN_FileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_FileSaveAs.Click

        ' The panel is pushed to the writer for "File" before screen values are copied; both steps
        ' come before the file dialog.
        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                'load the panel from toolpanel
                General.ASCII_Panel.Pnl_Write("File")
            Case General.CommunicationEnum.ModBus_Group1
                General.MODBUS_Panel.Pnl_Write_Group1("File")
            Case General.CommunicationEnum.ModBus_Group2
                General.MODBUS_Panel.Pnl_Write_Group2("File")
        End Select

        ' The HART multiplexer's VarsFromScreen writes to its module; the file takes the screen alone.
        If D5000ModelIndex = ModelTypes.HartMux5700 Then General.CurrentPanel.VarsFromScreenFile() Else General.CurrentPanel.VarsFromScreen()
        ' A cancelled dialog or a refused panel leaves the unsaved-change mark.
        If Not ConfigFileSaveAs() Then Exit Sub
        ' Reached only after ConfigFileSaveAs returns True, so the title and menus then show the
        ' saved state.
        AnyChange = False
        UpdateTitle()
        MainPanelSetup()

    End Sub

    '************************************************************************
    ' MENU SAVE... ACTION
    '************************************************************************
    Private Sub MN_FileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_FileSave.Click

        ' Same preparation as Save As, but the existing ModuleFileName is written without a
        ' dialog.
        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                'load the panel from toolpanel
                General.ASCII_Panel.Pnl_Write("File")
            Case General.CommunicationEnum.ModBus_Group1
                General.MODBUS_Panel.Pnl_Write_Group1("File")
            Case General.CommunicationEnum.ModBus_Group2
                General.MODBUS_Panel.Pnl_Write_Group2("File")
        End Select

        If D5000ModelIndex = ModelTypes.HartMux5700 Then General.CurrentPanel.VarsFromScreenFile() Else General.CurrentPanel.VarsFromScreen()
        ' The unsaved-change mark is cleared both before and after ConfigFileSave runs.
        AnyChange = False
        ConfigFileSave()
        AnyChange = False
        ' The title is refreshed once AnyChange is False.
        UpdateTitle()

    End Sub


    '************************************************************************
    '  SERIAL OPTIONS
    '************************************************************************
    Private Sub MN_Serial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_Serial.Click

        ' The main port is closed before the setup dialog runs.
        Dim COMSetupForm As New FormComSetup

        'close the port
        Call CloseComPort(MainComPort)

        COMSetupForm.ShowDialog()
        COMSetupForm.Dispose()

        'here MainComName supposed to be filled
        If MainComName <> "" Then

            ' The port is reopened only when the dialog leaves a non-empty MainComName; an empty
            ' name leaves the port closed.
            Call OpenComPort(MainComPort, MainComName)

        End If

    End Sub

    Public Sub ModuleItemsUncheck(ByVal ptmi As System.Windows.Forms.ToolStripDropDownMenu)

        ' Unchecks every item of the given drop-down, the same way Reset_ToolStripModuleMenu
        ' clears the model menu.
        For Each objectitem As ToolStripMenuItem In ptmi.Items
            objectitem.Checked = False
        Next

    End Sub

    Public Sub ModuleInfo_Standard(ByVal InstCode As Integer, _
                                   ByVal HardCode As Integer, _
                                   ByVal OptCode As Integer, _
                                   ByVal SoftCode As Integer)

        ' Fills ModuleInfo with the given codes plus a fixed gmcode. CType to UInteger throws an
        ' OverflowException for a negative argument.
        ModuleInfo.gmcode.value = 18253
        ModuleInfo.hardcode.value = CType(HardCode, UInteger)
        ModuleInfo.softcode.value = CType(SoftCode, UInteger)
        ModuleInfo.optcode.value = CType(OptCode, UInteger)
        ModuleInfo.instcode.value = CType(InstCode, UInteger)

        ' Once the codes are set, the identify dialog has data to show.
        MN_ModuleIdentify.Enabled = True

    End Sub

    Public Sub ModuBus_Standard(ByVal InstCode As Integer, _
                                ByVal HardCode As Integer, _
                                ByVal OptCode As Integer, _
                                ByVal SoftCode As Integer)


        ' The ModBus group 1 counterpart fills ModbusInfo2. CType to UShort throws an
        ' OverflowException for a value below 0 or above 65535.
        ModbusInfo2.gmCode.value = 18253
        ModbusInfo2.hwCode.value = CType(HardCode, UShort)
        ModbusInfo2.swCode.value = CType(SoftCode, UShort)
        ModbusInfo2.optCode.value = CType(OptCode, UShort)
        ModbusInfo2.instCode.value = CType(InstCode, UShort)

        ' Module Identify is enabled as in ModuleInfo_Standard.
        MN_ModuleIdentify.Enabled = True

    End Sub

    Private Sub ShowEULA(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_HelpEULA.Click

        ' Display of the licence text is left entirely to the shared CommonDll routine.
        CommonDll.EulaFunctions.EulaShow()

    End Sub
    
    Private Sub InstallPP5092Drivers_Click(sender As Object, e As EventArgs) Handles InstallPP5092Drivers.Click

        ' The path is built from the startup folder; if the file is missing, Process.Start throws.
        Process.Start(Application.StartupPath & "\drivers\PPC5092.exe")

    End Sub

    Private Sub Help_Click(sender As Object, e As EventArgs) Handles MN_HelpHelp.Click

        'Open the user manual
        Process.Start(Application.StartupPath & "\manuals\SWC5090_ISM0154.pdf")

    End Sub


    Private Sub About(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MN_HelpAbout.Click

        ' Shown modally and disposed once closed.
        Dim AboutForm As New FormAbout

        AboutForm.ShowDialog()
        AboutForm.Dispose()

    End Sub

End Class
