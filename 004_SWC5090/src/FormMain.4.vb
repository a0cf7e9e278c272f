Partial Public Class FormMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    ''' <summary>
    ''' These controls are declared WithEvents so that Handles clauses, such as the one on
    ''' BT_Read_Click, can attach to them.
    ''' </summary>
    Public WithEvents BT_Write As Button
    Public WithEvents BT_Read As Button
    Public WithEvents MN_Main As MenuStrip
    Public WithEvents TM_TimeOut As System.Windows.Forms.Timer
    Public WithEvents LBL_ADMIN_MODE As Label

    ''' <summary>
    ''' Builds the window caption from the loaded file path, the detected model string and the
    ''' unsaved-changes flag. Call it again whenever any of these change so the caption stays
    ''' current.
    ''' </summary>
    Public Sub UpdateTitle()
        Dim FileTitle() As String
        Dim TitleNew As String

        ' Forward slashes become backslashes so both separator styles split the same way. The last
        ' element is the file name, or an empty string when the path is empty or ends in a
        ' separator. For example "C:/cfg/a.cfg" gives "a.cfg", and the caption part becomes "File
        ' Name: a.cfg".
        FileTitle = Split(CommonDll.General.ModuleFileName.Replace("/", "\"), "\")
        If FileTitle(FileTitle.Length - 1) = "" Then
            ' With no file name, the module tag is shown instead, but only for model index 1 or 2
            ' with softcode 0 and a non-empty tag. Otherwise the last part of the caption stays
            ' empty.
            If (CommonDll.General.D5000ModelIndex = 1 Or CommonDll.General.D5000ModelIndex = 2) And CommonDll.General.ModuleInfo.softcode.value = 0 Then '09/01/2020
                If D5293S_D5294S_Rev0.General.ModuleTag <> "" Then
                    FileTitle(FileTitle.Length - 1) = "Module Tag: " & D5293S_D5294S_Rev0.General.ModuleTag
                End If
            End If
        Else
            FileTitle(FileTitle.Length - 1) = "File Name: " & FileTitle(FileTitle.Length - 1)
        End If

        TitleNew = "GalleVel - SWC5090 Configuration Software - "
        TitleNew = TitleNew & CommonDll.General.BarrierModel & " - " & FileTitle(FileTitle.Length - 1)
        ' The trailing asterisk marks unsaved changes.
        If CommonDll.General.AnyChange Then
            TitleNew = TitleNew & " *"
        End If

        Me.Text = TitleNew

    End Sub

    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Frm As New CommonDll.FormSplash

        ' Forces the en-US culture without user overrides, so number and date formatting on this
        ' thread do not depend on the machine's regional settings.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)

        Graphics_check()

        StatusText.Text = "Idle..."
        ResizePanel()

        ' Stores the form reference in General before the ini files are read, so code reached from
        ' there can already find the main form.
        General.Mform = Me
        ' If either ini file cannot be read, the form closes and no detection is attempted.
        If Not IniFileRead() Then
            Close()
            Exit Sub
        End If
        If Not IniAdminFileRead() Then
            Close()
            Exit Sub
        End If

        ' The splash is modal, so the steps below wait until it is dismissed.
        Frm.ShowDialog()
        Frm.Dispose()

        If General.retry = 3 Then
            Dim frm1 As New DB_LogIn
            frm1.Show()
            frm1.minute_retry()
            frm1.Close()
        End If

        Password_restrictions()
        ' Model, change flag, password flag and communication type are reset to their "nothing
        ' detected" state before probing, so every later branch starts from the same baseline.
        CommonDll.General.D5000ModelIndex = 0
        CommonDll.General.BarrierModel = "No Model"
        CommonDll.General.AnyChange = False
        General.pwdEnabled = False
        General.CommunicationType = General.CommunicationEnum.None

        ' If CheckPwd fails the handler returns here, before MainPanelSetup and the log-in menu
        ' update below.
        If CheckPwd() = False Then Exit Sub

        ' Automatic detection is skipped when SelectedPwd is 1, and the panel is then set up with
        ' no model.
        If CommonDll.General.SelectedPwd <> 1 Then

            ' Probing order is ASCII first, then ModBus group 1, then group 2. The first probe
            ' that answers decides the communication type. A barrier without configurator fails
            ' this condition and falls through to the next probe, as it does for group 1.
            If ASCII_Devices() = True And General.ShowConfigurator = True Then
                General.CommunicationType = General.CommunicationEnum.ASCII

                ' Maps the instrument code read from the module to a model string. Codes not
                ' listed leave the model as it was set above. Code 3 is mapped only when the
                ' option code is 0.
                Select Case CommonDll.General.ModuleInfo.instcode.value
                    Case 1
                        CommonDll.General.BarrierModel = "D5293S"
                    Case 2
                        CommonDll.General.BarrierModel = "D5294S"
                    Case 3
                        If CommonDll.General.ModuleInfo.optcode.value = 0 Then CommonDll.General.BarrierModel = "D5072S\D6072S"
                    Case 4
                        CommonDll.General.BarrierModel = "D5072D\D6072D"
                    Case 5
                        CommonDll.General.BarrierModel = "D5273S\D6273S"
                    Case 6
                        CommonDll.General.BarrierModel = "D5231E\D6231E"
                    Case 7
                        CommonDll.General.BarrierModel = "D5240T"
                    Case 8
                        CommonDll.General.BarrierModel = "D5295S"
                    Case 10
                        CommonDll.General.BarrierModel = "D5264S"
                    Case 11
                        CommonDll.General.BarrierModel = "D5254S\D6254S"
                    Case 12
                        CommonDll.General.BarrierModel = "D5212Q\D6212Q"
                End Select

                If CommonDll.General.BarrierModel <> "" Then
                    DetectedModule()
                Else
                    CommonDll.General.ModuleInfo.softcode.value = 0
                    CommonDll.General.D5000ModelIndex = 0
                    MainPanelSetup()
                    Exit Sub
                End If

            ElseIf ModBus_Devices_Group1() = True And General.ShowConfigurator = True Then
                General.CommunicationType = General.CommunicationEnum.ModBus_Group1

                ' Group 1 models depend on both instrument and option code. For code 3 or 4,
                ' options 0 and 5 share one string, options 1 and 4 select variants, and any other
                ' option leaves "No Model". For example, code 3 with option 2 ends in the Else
                ' branch below, which clears swCode and the model index and sets up an empty
                ' panel.
                Select Case CommonDll.General.ModbusInfo2.instCode.value
                    Case 3
                        If CommonDll.General.ModbusInfo2.optCode.value = 0 Or CommonDll.General.ModbusInfo2.optCode.value = 5 Then CommonDll.General.BarrierModel = "D5072S\D6072S, D5072S-099\D6072S-099"
                        If CommonDll.General.ModbusInfo2.optCode.value = 1 Then CommonDll.General.BarrierModel = "D5072S-087\D6072S-087"
                        If CommonDll.General.ModbusInfo2.optCode.value = 4 Then CommonDll.General.BarrierModel = "D5072S-096\D6072S-096"
                    Case 4
                        If CommonDll.General.ModbusInfo2.optCode.value = 0 Or CommonDll.General.ModbusInfo2.optCode.value = 5 Then CommonDll.General.BarrierModel = "D5072D\D6072D, D5072D-099\D6072D-099"
                        If CommonDll.General.ModbusInfo2.optCode.value = 1 Then CommonDll.General.BarrierModel = "D5072D-087\D6072D-087"
                        If CommonDll.General.ModbusInfo2.optCode.value = 4 Then CommonDll.General.BarrierModel = "D5072D-096\D6072D-096"
                    Case 5
                        If CommonDll.General.ModbusInfo2.optCode.value = 0 Then CommonDll.General.BarrierModel = "D5273S\D6273S"
                    Case 6
                        CommonDll.General.BarrierModel = "D5231E\D6231E"
                    Case 10
                        CommonDll.General.BarrierModel = "D5264S"
                    Case 16
                        CommonDll.General.BarrierModel = "D5232Q\D6232Q"
                    Case 17
                        CommonDll.General.BarrierModel = "D5233Q\D6233Q"
                    Case 20
                        CommonDll.General.BarrierModel = "D5274S"
                    Case 21
                        CommonDll.General.BarrierModel = "D5060S"
                End Select

                If CommonDll.General.BarrierModel <> "No Model" Then
                    DetectedModule()
                Else
                    CommonDll.General.ModbusInfo2.swCode.value = 0
                    CommonDll.General.D5000ModelIndex = 0
                    MainPanelSetup()
                    Exit Sub
                End If

            ElseIf ModBus_Devices_Group2() = True Then
                ' Group 2 has no configurator check and recognises only instrument code 13. Any
                ' other code skips the prompt and continues to the panel setup below.
                General.CommunicationType = General.CommunicationEnum.ModBus_Group2

                Select Case CommonDll.General.ModbusInfo3.instCode.value
                    Case 13
                        CommonDll.General.BarrierModel = "Hart multiplexer modem 5700/5700-110"

                End Select

                If CommonDll.General.BarrierModel <> "No Model" Then DetectedModule()

            Else
                General.CommunicationType = General.CommunicationEnum.None

            End If

        End If

        ' Also runs after DetectedModule returns, whatever the user answered there.
        MainPanelSetup()


        ' The log-in menu item follows pwdEnabled, which was cleared above.
        If General.pwdEnabled = True Then
            TSM_LogIn.Enabled = True
        Else
            TSM_LogIn.Enabled = False
        End If
    End Sub

    '<D5000 TimeOutReset>
    Public Sub ResetLogin()
        ' The role is cleared before the timeout reset. The panel controls and menu are refreshed
        ' last so they reflect the reset role.
        CommonDll.General.SessionRole = 0
        resetAfterTimeOut(False)
        MainPanel_Obj_Settings()
        MenuStripCfg()
    End Sub
    '</D5000 TimeOutReset>

    Private Sub SwUpdate()
    End Sub

    Private Sub DetectedModule()
        Dim Message As String
        ' Yes starts the same read path as the read button. No only sets up the main panel.
        Message = "Detected " & CommonDll.General.BarrierModel & " on port " & CommonDll.General.MainComName & vbCrLf & "Read configuration from module?"
        If MsgBox(Message, vbYesNo) = vbYes Then
            BtnVirtualClick()
        Else
            MainPanelSetup()
        End If

    End Sub

    Private Sub Graphics_check()
        ' Create a graphics object and set g
        '           to the graphics context of the_
        '                         current form

        Dim g As Graphics = Me.CreateGraphics()

        ' If the dots/inch is not 96 display a_
        '       message informing the user of the_
        '               recommended dots/inch setting

        If g.DpiX <> 96 Or g.DpiY <> 96 Then
            ' This is only a warning, and loading continues at any DPI.
            MsgBox("To avoid compatibility problems it's necessary set your screen resolution to 96 Dpi" & vbCr & vbLf & "Please verify.", MsgBoxStyle.Critical, "SCREEN SETTINGS CONFLICT")
        End If
        ' The graphics object was created from the form here and is released as soon as the DPI
        ' has been checked.
        g.Dispose()
    End Sub

    Private Sub Password_restrictions()

        ' Only the first command-line argument is examined, in the form name=value. With no
        ' arguments all three settings are reset. With an unrecognised argument they keep whatever
        ' values they already had.
        If My.Application.CommandLineArgs.Count > 0 Then

            Dim Temp() As String
            ' Extra "=" signs produce more parts and only the first two are used, so "pwd=a=b"
            ' compares "a" against the debug password.
            Temp = Split(My.Application.CommandLineArgs(0), "=")
            If Temp.Length >= 2 Then
                Select Case Temp(0)
                    Case "pwd"
                        Select Case Temp(1)
                            ' A value equal to the stored debug password selects password level 2,
                            ' which also lets BT_Read_Click read barriers without a configurator.
                            ' The "Coll" value is matched but changes nothing.
                            Case My.Settings.DebugPwd
                                CommonDll.General.TestPhase = False
                                CommonDll.General.SelectedPwd = 2
                                CommonDll.General.DebugMode = True
                            Case "Coll"

                        End Select
                End Select
            End If

        Else
            CommonDll.General.SelectedPwd = 0
            CommonDll.General.TestPhase = False
            CommonDll.General.DebugMode = False

        End If
    End Sub

    ''' <summary>
    ''' Returns True only if an ASCII module answers the serial read, has the expected gmcode and
    ''' has a supported model type. A failed read returns False without a message, while the other
    ''' two failures show an error.
    ''' </summary>
    Private Function ASCII_Devices() As Boolean
        Dim D_Error As Boolean
        Dim ComSet As New CommonDll.FormComSetup

        ' The result of the port initialisation is not used. Success is judged by the serial read
        ' that follows.
        D_Error = ComSet.ASCII_InitializeComPort

        If CommonDll.General.ModuleInfo.ReadSerial() = False Then
            Return False
        End If

        ' Runs before the checks below, so ShowConfigurator is updated even for a module that is
        ' then rejected.
        ASCII_BarrierWithConfigurator()

        If CommonDll.General.ModuleInfo.gmcode.value <> 18253 Then
            CommonDll.ASCII.MsgError("Not a GalleVel Module")
            Return False
        End If

        If General.ASCII_SupportedModelType() = False Then
            CommonDll.ASCII.MsgError("Not a supported Module Type (code " & CommonDll.General.ModuleInfo.instcode.value & ")")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Opens port 0 for ModBus and reads the group 1 identification, returning True when the read
    ''' succeeds. Unlike the ASCII probe, no gmcode or model-type check is made here.
    ''' </summary>
    Private Function ModBus_Devices_Group1() As Boolean
        Dim D_Error As Boolean
        Dim ComSet As New CommonDll.FormComSetup

        D_Error = ComSet.ModBus_InitializeComPort(0)
        ' Despite its name, D_Error holds success, so False from the port initialisation is
        ' treated as failure.
        If D_Error = False Then
            Return False
        End If

        If CommonDll.General.ModbusInfo2.ReadSerial() = False Then
            Return False
        End If

        ModBus_BarrierWithConfigurator()

        Return True

    End Function

    ''' <summary>
    ''' Same probe as group 1 but reading the group 2 identification. It does not touch
    ''' ShowConfigurator, so the value left by an earlier probe remains.
    ''' </summary>
    Private Function ModBus_Devices_Group2() As Boolean
        Dim D_Error As Boolean
        Dim ComSet As New CommonDll.FormComSetup

        D_Error = ComSet.ModBus_InitializeComPort(0)
        If D_Error = False Then
            Return False
        End If

        If CommonDll.General.ModbusInfo3.ReadSerial() = False Then
            Return False

        End If

        Return True

    End Function

    Private Sub ASCII_BarrierWithConfigurator()

        ' Instrument code 3 with option 1, or code 9, means a barrier without configurator. For
        ' example, code 3 with option 0 sets True.
        If (CommonDll.General.ModuleInfo.instcode.value = 3 And CommonDll.General.ModuleInfo.optcode.value = 1) Or CommonDll.General.ModuleInfo.instcode.value = 9 Then 'barrier without configurator
            General.ShowConfigurator = False
        Else
            General.ShowConfigurator = True
        End If

    End Sub

    Private Sub ModBus_BarrierWithConfigurator()

        ' On ModBus only instrument code 9 counts as a barrier without configurator.
        If CommonDll.General.ModbusInfo2.instCode.value = 9 Then 'barrier without configurator
            General.ShowConfigurator = False
        Else
            General.ShowConfigurator = True
        End If

    End Sub

    Private Sub FormMain_Closed(sender As Object, e As EventArgs) Handles Me.FormClosed
        ' Saves the ini settings once the form has closed, whether the close came from the user or
        ' from code.
        IniFileWrite()
    End Sub

    Private Sub FormMain_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The exit confirmation appears only when Eula is set, and answering No cancels the close.
        ' Without Eula the form closes without asking.
        If CommonDll.General.Eula Then If Not (CommonDll.ASCII.MsgYesNo("Exit Program?")) Then e.Cancel = True
    End Sub

    Private Sub BT_Read_Click(sender As Object, e As EventArgs) Handles BT_Read.Click
        ' Resetting to None makes the probes below run on every click instead of reusing the type
        ' found at load. Each probe reinitialises the port.
        General.CommunicationType = General.CommunicationEnum.None

        If General.CommunicationType = General.CommunicationEnum.None Then
            If ASCII_Devices() = True Then General.CommunicationType = General.CommunicationEnum.ASCII
        End If
        ' Group 2 is probed only if group 1 fails, the same order as in the load handler, but here
        ' ShowConfigurator is not consulted.
        If General.CommunicationType = General.CommunicationEnum.None Then
            If ModBus_Devices_Group1() = True Then
                General.CommunicationType = General.CommunicationEnum.ModBus_Group1
            ElseIf ModBus_Devices_Group2() = True Then
                General.CommunicationType = General.CommunicationEnum.ModBus_Group2
            End If
        End If

        'read from the barrier
        Select Case General.CommunicationType
            Case General.CommunicationEnum.ASCII
                ' The serial data is read again after probing, so the option code stored in
                ' General comes from this read.
                CommonDll.General.ModuleInfo.ReadSerial()
                General.Option_Code = CommonDll.General.ModuleInfo.optcode.value '10/10/2019

                ' Barriers without configurator stop here silently unless password level 2 is
                ' active, which lets the read proceed.
                If CommonDll.General.ModuleInfo.instcode.value = 3 And CommonDll.General.ModuleInfo.optcode.value = 1 And CommonDll.General.SelectedPwd <> 2 Then
                    Exit Sub
                End If

                If CommonDll.General.ModuleInfo.instcode.value = 9 And CommonDll.General.SelectedPwd <> 2 Then
                    Exit Sub
                End If

            Case General.CommunicationEnum.ModBus_Group1
                CommonDll.General.ModbusInfo2.ReadSerial()
                General.Option_Code = CommonDll.General.ModbusInfo2.optCode.value '10/10/2019

                If CommonDll.General.ModbusInfo2.instCode.value = 9 And CommonDll.General.SelectedPwd <> 2 Then
                    Exit Sub
                End If

            Case General.CommunicationEnum.ModBus_Group2
                CommonDll.General.ModbusInfo3.ReadSerial()
                General.Option_Code = CommonDll.General.ModbusInfo3.optCode.value '10/10/2019

            Case General.CommunicationEnum.None
                ' Reached when no probe answered. The user is told and nothing is read.
                CommonDll.ASCII.MsgError("No device connected.")
                Exit Sub

        End Select

        ' Every protocol that did not exit above ends in the same read routine.
        BtnVirtualClick()

    End Sub


End Class
