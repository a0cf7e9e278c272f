' Part of the main form that shows a status-bar clock, a waiting panel and the progress style,
' routes the module menu entries to the ASCII_Item or MODBUS_Item routine for each model, and runs
' an idle timeout with password login. Model menu handlers store the protocol in the shared
' CommunicationType before delegating, and the unit, range and calibration handlers later branch
' on that stored value, so a model must be chosen or detected first. ModuleCheck fills
' CommunicationType when it is still None, reads instruction and option codes from the device and
' compares them with the loaded configuration. The form registers itself as a message filter:
' keyboard and mouse input restart a one-second timer whose ticks count idle seconds. Once
' FormTimeout minutes pass with password protection on, resetAfterTimeOut removes the module panel
' and shows the login dialog.
Imports CommonDll

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    Private RewriteIniFile As Boolean = True
    Friend EulaAccepted As Integer = 0
    ''' <summary>
    ''' Both paths are built once, when the form is created, from the folder holding the executable.
    ''' </summary>
    Friend IniFilePath As String = Application.StartupPath & "\SWC5090.ini"
    Friend IniAdminFilePath As String = Application.StartupPath & "\app.ini"
    Dim ReadCollCfg As String = ""

    ''' <summary>
    ''' Builds the status-bar clock as year, three-letter month and two-digit day, then hours,
    ''' minutes and seconds, each padded by Format with "00", so day 5 shows as 05 and 9 seconds as
    ''' 09. Hours come from Now.Hour, so the clock runs from 00 to 23.
    ''' </summary>
    Private Sub ClockTimer1_Tick(sender As Object, e As EventArgs) Handles ClockTimer1.Tick
        Dim timestring As String
        timestring = Now.Year & " " & GetMonthName(Now.Month) & " " & Format(Now.Day, "00")
        timestring = timestring & " - " & Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & ":" & Format(Now.Second, "00")
        StatusClock.Text = timestring
    End Sub

    ''' <summary>
    ''' Maps a 1-based month to its English three-letter abbreviation by indexing a 0-based array
    ''' with month - 1: month 3 reads index 2 and returns Mar. A value outside 1 to 12 raises
    ''' IndexOutOfRangeException. No return type is declared, so the result is typed Object.
    ''' </summary>
    Public Function GetMonthName(month As Integer)
        Dim monthname(11) As String
        monthname(0) = "Jan"
        monthname(1) = "Feb"
        monthname(2) = "Mar"
        monthname(3) = "Apr"
        monthname(4) = "May"
        monthname(5) = "Jun"
        monthname(6) = "Jul"
        monthname(7) = "Aug"
        monthname(8) = "Sep"
        monthname(9) = "Oct"
        monthname(10) = "Nov"
        monthname(11) = "Dec"
        Return monthname(month - 1)
    End Function

    ''' <summary>
    ''' Refresh repaints the panel and then the whole form at once instead of waiting for the
    ''' message loop, so the panel shows or hides even when the caller goes on to block the UI
    ''' thread.
    ''' </summary>
    Public Sub ShowWaitingPanel(Status As Boolean)
        WaitingPanel.Visible = Status
        WaitingPanel.Refresh()
        Me.Refresh()
    End Sub

    Public Sub SetStatusText(text As String)
        StatusText.Text = text
    End Sub

    ''' <summary>
    ''' Marquee animates continuously without a value, for work of unknown length; Blocks returns
    ''' the bar to showing its Value.
    ''' </summary>
    Public Sub OdometerRunning(run As Boolean)
        If run Then
            StatusProgress.Style = ProgressBarStyle.Marquee
        Else
            StatusProgress.Style = ProgressBarStyle.Blocks
        End If
    End Sub

    Public Sub SetMainformTitle(Text As String)
        Me.Text = Text
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so any object with Left and Top is accepted and resolved at run
    ''' time. The panel is placed at the left edge, 24 pixels from the top, with its border. Every
    ''' panel chooser calls this before the panel reads its configuration: under Mono a border set
    ''' later recreates the panel's handle and raises its Load again, which resets the D5254S panel.
    ''' </summary>
    Public Sub ResizeFunction(ByVal CurrentPanel)
        CurrentPanel.Left = 0
        CurrentPanel.Top = 24
        CurrentPanel.BorderStyle = BorderStyle.Fixed3D
    End Sub


    'Function to check if the connected module matches with the configuration of the selected module stored in the Main Menu's panel
    '########################################################################################
    Public Function ModuleCheck() As Boolean
        ' Each protocol branch below overwrites both starting values, and the None branch returns
        ' before they are used.
        Dim Instcode As Integer = -1
        Dim Optcode As UShort = 0
        'Checksums are not included in the read

        'When manually loading a device, Communication type may not be selected
        If CommunicationType = General.CommunicationEnum.None Then

            'For these modules, the ASCII protocol is used
            If (ASCII_Devices()) Then
                CommunicationType = General.CommunicationEnum.ASCII
            End If

        End If

        ' Detection order matters: an ASCII device is tried first, and the MODBUS groups are asked
        ' only if it did not match, with Group1 tried before Group2. If none match, the type stays
        ' None and the Case Else below reports that no device is connected.
        If CommunicationType = General.CommunicationEnum.None Then
            'For GO modules and PP5092, MODBUS protocol is used
            If ModBus_Devices_Group1() Then
                CommunicationType = General.CommunicationEnum.ModBus_Group1
            ElseIf ModBus_Devices_Group2() Then
                CommunicationType = General.CommunicationEnum.ModBus_Group2
            End If
        End If

        ' The detected or previously set type stays in CommunicationType after this function
        ' returns, so later menu handlers branch on it. Each branch asks the module for its codes
        ' through that protocol's read routine before copying the instruction and option codes.
        Select Case CommunicationType
            Case General.CommunicationEnum.ASCII

                CommonDll.General.ModuleInfo.instcode.ReadFromSerial()
                Instcode = CommonDll.General.ModuleInfo.instcode.value
                Optcode = CommonDll.General.ModuleInfo.optcode.value
            Case General.CommunicationEnum.ModBus_Group1

                ' Data from the device
                CommonDll.General.ModbusInfo2.ReadSerial()
                Instcode = CommonDll.General.ModbusInfo2.instCode.value
                Optcode = CommonDll.General.ModbusInfo2.optCode.value
            Case General.CommunicationEnum.ModBus_Group2

                ' Data from the device
                CommonDll.General.ModbusInfo3.ReadSerial()
                Instcode = CommonDll.General.ModbusInfo3.instCode.value
                Optcode = CommonDll.General.ModbusInfo3.optCode.value

            Case Else
                MsgError("No device connected.")
                Return False
        End Select

        Select Case Instcode
            Case 1
            Case 2
            Case 3
            Case 4
            Case 5
            Case 6
            Case 7
            Case 8
            Case 9
            Case 10
            Case 11
            Case 12
            Case 13
            Case 14
            Case 15
            Case 16
            Case 17
            Case 18
            Case 19
            Case 20
            Case 21
        End Select


        'I/P Converters use the same instruction code, so it is done a special verification
        If _
        Not (Instcode = 3 And General.Option_Code = 5) AndAlso _
        Not (Instcode = 4 And General.Option_Code = 5) AndAlso _
        (Not Instcode = CommonDll.General.D5000ModelIndex Or _
        Not Option_Code = Optcode) Then
            ' This branch runs only when none of three cases holds: instruction code 3 with
            ' General.Option_Code 5, instruction code 4 with General.Option_Code 5, or instruction
            ' code equal to D5000ModelIndex together with Option_Code equal to the read Optcode.
            ' Example: a device reporting 7 and 2 against a configuration holding D5000ModelIndex
            ' 7 and Option_Code 2 passes. A device reporting 3 passes whenever General.Option_Code
            ' is 5, whatever D5000ModelIndex holds.
            MsgError("- Current configuration is for " & BarrierModel & " module." & vbNewLine & _
                     "- A different module has been detected on " & CommonDll.General.MainComName & vbNewLine & _
                     "- Please verify, or click load from device button, then retry")
            Return False
        Else
            Return True
        End If

    End Function
    '#########################################################################################################


    '##################################################################################################################################################
    'Program Section
    '##################################################################################################################################################

    Private Sub MN_ModuleModelD5072S_087_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5072S_087.Click
        ' Each model entry stores its protocol in CommunicationType before delegating, because the
        ' unit, range and calibration handlers below branch on that value rather than on the
        ' model. The clicked menu item is passed on as sender.
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5072S_087(sender)

    End Sub

    Private Sub MN_ModuleModelD5072D_087_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5072D_087.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5072D_087(sender)
    End Sub

    Private Sub MN_ModuleModelD5072S_096_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5072S_096.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5072S_096(sender)
    End Sub

    Private Sub MN_ModuleModelD5072D_096_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5072D_096.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5072D_096(sender)
    End Sub

    Private Sub ModuleD5072S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5072S.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        ' The plain D5072S and D5072D entries clear _099 before loading; the _087 and _096 entries
        ' leave it as it was.
        _099 = False
        MODBUS_Item.Modbus_D5072S(sender)
    End Sub

    Private Sub MN_ModuleModelD5072D_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5072D.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        _099 = False
        MODBUS_Item.Modbus_D5072D(sender)
    End Sub

    Private Sub MN_ModuleModelD5273S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5273S.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5273S(sender)
    End Sub

    Private Sub MN_ModuleModelD5274S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5274S.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5274S(sender)
    End Sub

    Private Sub MN_ModuleModelD5060S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5060S.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5060S(sender)
    End Sub

    Private Sub MN_ModuleModelD5264S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5264S.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.ModBus_D5264S(sender)
    End Sub

    Private Sub ModuleD5293S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5293S.Click
        ' D5293S, D5294S, D5295S, D5240T, D5212Q and D5254S use the ASCII protocol, while the
        ' D5072, D5273S, D5274S, D5060S, D5264S, D5231E, D5233Q and D5232Q entries use MODBUS
        ' Group1.
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_D5293S(sender)
    End Sub

    Private Sub ModuleD5294S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5294S.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_D5294S(sender)
    End Sub

    Private Sub D5295SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5295S.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_D5295S(sender)
    End Sub

    Private Sub MN_ModuleModelD5231E_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5231E.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5231E(sender)
    End Sub

    Private Sub MN_ModuleModelD5233Q_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5233Q.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5233Q(sender)
    End Sub

    Private Sub MN_ModuleModelD5232Q_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5232Q.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.Modbus_D5232Q(sender)
    End Sub

    Private Sub MN_ModuleModelD5700_Click(sender As Object, e As EventArgs) Handles MN_ModuleModel5700.Click
        ' D5700 is the only model entry here that selects MODBUS Group2.
        CommunicationType = General.CommunicationEnum.ModBus_Group2
        MODBUS_Item.Modbus_D5700(sender)
    End Sub

    Private Sub MN_ModuleModelD5240T_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5240T.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_D5240T(sender)
    End Sub

    Private Sub MN_ModuleModelD5212Q_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5212Q.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_D5212Q(sender)
    End Sub

    Private Sub MN_ModuleModelD5254S_Click(sender As Object, e As EventArgs) Handles MN_ModuleModelD5254S.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_D5254S(sender)
    End Sub

    Private Sub FahrenheitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FahrenheitToolStripMenuItem.Click
        ' Fahrenheit and Celsius keep the current CommunicationType and send the request to the
        ' matching protocol's routine; with ModBus_Group2 or None the click does nothing.
        Select Case CommunicationType
            Case General.CommunicationEnum.ASCII
                ASCII_Item.ASCII_Fahrenheit(sender)
            Case General.CommunicationEnum.ModBus_Group1
                MODBUS_Item.ModBus_Fahrenheit(sender)
        End Select
    End Sub

    Private Sub CelsiusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CelsiusToolStripMenuItem.Click
        Select Case CommunicationType
            Case General.CommunicationEnum.ASCII
                ASCII_Item.ASCII_Celsius(sender)
            Case General.CommunicationEnum.ModBus_Group1
                MODBUS_Item.ModBus_Celsius(sender)
        End Select
    End Sub

    Private Sub MN_GenericLoad_Click(sender As Object, e As EventArgs) Handles MN_GenericLoad.Click
        ' The generic load entry and the output, alarm and hysteresis mode entries below all force
        ' the ASCII protocol before delegating to their ASCII_Item routines.
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_GenericLoad(sender)
    End Sub

    Private Sub MN_Auto_Click(sender As Object, e As EventArgs) Handles MN_Auto.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_Auto(sender)
    End Sub

    Private Sub MN_Solenoid_Click(sender As Object, e As EventArgs) Handles MN_Solenoid.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_Solenoid(sender)
    End Sub

    Private Sub MN_Unipolar_Click(sender As Object, e As EventArgs) Handles MN_Unipolar.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_Unipolar(sender)
    End Sub

    Private Sub MN_Bipolar_Click(sender As Object, e As EventArgs) Handles MN_Bipolar.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_Bipolar(sender)
    End Sub

    Private Sub MN_AlwaysON_Click(sender As Object, e As EventArgs) Handles MN_AlwaysON.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_AlwaysOn(sender)
    End Sub

    Private Sub MN_AlwaysOFF_Click(sender As Object, e As EventArgs) Handles MN_AlwaysOff.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_AlwaysOff(sender)
    End Sub

    Private Sub MN_Mirror_Click(sender As Object, e As EventArgs) Handles MN_Mirror.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_Mirror(sender)
    End Sub

    Private Sub MN_ON_Click(sender As Object, e As EventArgs) Handles MN_ON.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_HystON(sender)
    End Sub

    Private Sub MN_OFF_Click(sender As Object, e As EventArgs) Handles MN_OFF.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_HystOFF(sender)
    End Sub

    Private Sub MN_UnipolarD5264S_Click(sender As Object, e As EventArgs) Handles MN_UnipolarD5264S.Click
        ' Unlike the model entries, the D5264S range entries keep CommunicationType, so they
        ' follow whichever protocol was chosen or detected; with ModBus_Group2 or None the click
        ' does nothing.
        If CommunicationType = General.CommunicationEnum.ASCII Then
            ASCII_Item.ASCII_D5264S_Unipolar(sender)
        End If
        If CommunicationType = General.CommunicationEnum.ModBus_Group1 Then
            MODBUS_Item.Modbus_D5264S_Unipolar(sender)
        End If
    End Sub

    Private Sub MN_BipolarD5264S_Click(sender As Object, e As EventArgs) Handles MN_BipolarD5264S.Click
        If CommunicationType = General.CommunicationEnum.ASCII Then
            ASCII_Item.ASCII_D5264S_Bipolar(sender)
        End If
        If CommunicationType = General.CommunicationEnum.ModBus_Group1 Then
            MODBUS_Item.ModBus_D5264S_Bipolar(sender)
        End If
    End Sub

    Private Sub MN_AdvancedOptions_D5240T_Click(sender As Object, e As EventArgs) Handles MN_AdvancedOptions_D5240T.Click
        CommunicationType = General.CommunicationEnum.ASCII
        ASCII_Item.ASCII_D5240T_AdvOptions(sender)
    End Sub


    'Calibration Menu
    '############################################################################################################

    Private Sub Output1Calibration_Click(sender As Object, e As EventArgs) Handles Output1Calibration.Click
        ' The output calibrations always set MODBUS Group1, overriding the stored type; strain
        ' gauge calibration below instead follows the stored type.
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.ModBus_D5072R3_Out1Calibration(sender)
    End Sub

    Private Sub Output2Calibration_Click(sender As Object, e As EventArgs) Handles Output2Calibration.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.ModBus_D5072R3_Out2Calibration(sender)
    End Sub

    Private Sub OutputCalibration_Click(sender As Object, e As EventArgs) Handles OutputCalibration.Click
        CommunicationType = General.CommunicationEnum.ModBus_Group1
        MODBUS_Item.ModBus_D5264S_OutCalibration(sender)
    End Sub

    Private Sub StrainGaugeCalibration_Click(sender As Object, e As EventArgs) Handles StrainGaugeCalibration.Click
        Select Case CommunicationType
            Case General.CommunicationEnum.ASCII
                ASCII_Item.ASCII_D5264S_StrainGaugeCalibration(sender)
            Case General.CommunicationEnum.ModBus_Group1
                MODBUS_Item.ModBus_D5264S_StrainGaugeCalibration(sender)
        End Select
    End Sub


    'Maintenance Menu
    '############################################################################################################

    Private Sub MN_MAINTENANCE_MODE_Click(sender As Object, e As EventArgs) Handles MN_MAINTENANCE_MODE.Click
        ' ASCII_Devices is tested first, so CommunicationType changes only when it reports an
        ' ASCII device; otherwise the type is left as it was and an error is shown.
        If Not ASCII_Devices() Then
            MsgError("No device connected.")
        Else
            CommunicationType = General.CommunicationEnum.ASCII
            ASCII_Item.ASCII_D5254S_AdvOptions(sender)
        End If
    End Sub

    Private Sub MN_Acknowledgement_Alr_Click(sender As Object, e As EventArgs) Handles MN_Acknowledgement_Alr.Click
        If Not ASCII_Devices() Then
            MsgError("No device connected.")
        Else
            CommunicationType = General.CommunicationEnum.ASCII
            ' Both acknowledgement routines run on the same click, Ack1 before Ack2.
            ASCII_Item.ASCII_D5254S_Ack1(sender)
            ASCII_Item.ASCII_D5254S_Ack2(sender)
        End If
    End Sub
    '################################################################################################################################

#Region "Time Out Procedures"
    Public Sub New()
        InitializeComponent()
        ' A 1000 ms interval makes each tick one second, so SecondsCount counts idle seconds.
        ' Registering the form as a message filter lets PreFilterMessage see keyboard and mouse
        ' messages in the application's message loop before they are dispatched to any control.
        TM_TimeOut.Interval = 1000
        Application.AddMessageFilter(Me)
    End Sub

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        ' The ranges are the Win32 client-area mouse messages, WM_MOUSEMOVE through
        ' WM_XBUTTONDBLCLK, and their non-client counterparts, WM_NCMOUSEMOVE through
        ' WM_NCXBUTTONDBLCLK, so moves, clicks and wheel turns all count as activity.
        Dim mouse As Boolean = (m.Msg >= &H200 And m.Msg <= &H20D) Or (m.Msg >= &HA0 And m.Msg <= &HAD)
        ' While retryActive is True the idle timer is held off on every message and SecondsCount
        ' is not reset.
        If retryActive = True Then
            TM_TimeOut.Enabled = False
            Return False
        Else
            ' &H100 to &H109 spans WM_KEYDOWN through WM_UNICHAR, including system-key and
            ' character messages.
            Dim keyevent As Boolean = (m.Msg >= &H100 And m.Msg <= &H109)
            If keyevent = True Or mouse = True Then
                ' Disabling then enabling the timer restarts its interval, so the next tick comes
                ' a full second after the input, and SecondsCount starts again from 0. Returning
                ' False lets the message go on to its control; other messages fall off the end,
                ' which also returns False, so the filter never swallows input.
                TM_TimeOut.Enabled = False
                TM_TimeOut.Enabled = True
                SecondsCount = 0
                Return False
            End If
        End If
    End Function

    Private Sub TM_TimeOut_Tick(sender As Object, e As System.EventArgs) Handles TM_TimeOut.Tick
        ' The test runs before the increment, so with FormTimeout 5 the limit is 300 and the reset
        ' happens on the 301st tick after the last input, when SecondsCount already equals 300.
        ' Nothing happens while pwdEnabled is False. The timer is stopped first so it does not
        ' tick again during the login dialog; PreFilterMessage restarts it on the next keyboard or
        ' mouse input.
        If SecondsCount >= FormTimeout * 60 And General.pwdEnabled = True Then
            TM_TimeOut.Enabled = False
            resetAfterTimeOut(True)
        End If
        SecondsCount += 1
    End Sub

    Sub resetAfterTimeOut(ByVal _showLogin As Boolean)
        ' Removing the module panel and setting D5000ModelIndex to 0 drops the loaded
        ' configuration, so a ModuleCheck made afterwards compares against model 0.
        If Not IsNothing(General.CurrentPanel) Then
            Me.Controls.Remove(CurrentPanel)
            CommonDll.General.D5000ModelIndex = 0
        End If

        ' MainPanelSetup runs in both cases. A timeout (_showLogin True) then opens the login
        ' dialog, while a manual reset disables BT_Read instead, and CurrentPanel is cleared only
        ' after that.
        MainPanelSetup()

        If _showLogin Then showDB()

        If Not _showLogin Then BT_Read.Enabled = False
        CurrentPanel = Nothing
    End Sub


    Private Sub showDB()
        Dim LogInPwd As New DB_LogIn
        ' BT_Read is disabled before the modal dialog opens; General.timeOut is set once the
        ' dialog closes, whatever its result.
        BT_Read.Enabled = False
        LogInPwd.ShowDialog()
        General.timeOut = True
    End Sub

    Private Function CheckPwd() As Boolean
        Dim _pwdString As String = ""
        ' The default password is encrypted, its elements are joined as text with CStr and the
        ' result is hashed with General.GetHash. A match with General.AdminPwd means the stored
        ' admin password is still the default, so the main menu is enabled and password protection
        ' is turned off without a prompt.
        General.pwd = Cyber.Encrypt("default") 'Resets current pwd
        For j As UShort = 0 To General.pwd.Count - 1
            _pwdString = _pwdString & CStr(General.pwd(j))
        Next
        If General.GetHash(_pwdString) = General.AdminPwd Then
            MN_Main.Enabled = True
            General.pwdEnabled = False
        Else
            Dim pwdDialog As New DB_LogIn
            General.pwdEnabled = True
            ' Otherwise protection stays on and the login dialog is shown; Cancel returns False,
            ' and any other dialog result returns True.
            pwdDialog.ShowDialog()
            If pwdDialog.DialogResult = Windows.Forms.DialogResult.Cancel Then
                General.pwdEnabled = True
                Return False
            End If
        End If
        Return True
    End Function


    Public Sub MenuStripCfg()

        ' Role 0 disables settings, module selection, driver install, updates and admin options,
        ' and any other role enables all five. The login entry is available only while password
        ' protection is on, and General.UpdateRole runs after the menus are set.
        If CommonDll.General.SessionRole = 0 Then
            SettingsToolStripMenuItem.Enabled = False
            MN_Module.Enabled = False
            InstallPP5092Drivers.Enabled = False
            MN_Updates.Enabled = False
        Else
            SettingsToolStripMenuItem.Enabled = True
            MN_Module.Enabled = True
            InstallPP5092Drivers.Enabled = True
            MN_Updates.Enabled = True
        End If

        TSM_AdminOption.Enabled = CommonDll.General.SessionRole <> 0
        TSM_LogIn.Enabled = General.pwdEnabled
        General.UpdateRole()
    End Sub

    Private Sub TSM_PasswordManagement_Click_(sender As System.Object, e As System.EventArgs) Handles TSM_PasswordManagement.Click
        Dim DialogLogIn = New DB_Change_pwd()
        DialogLogIn.ShowDialog()
        ' After a password change is confirmed with OK, the module panel is dropped; the login
        ' dialog is shown again only when password protection is on, and otherwise BT_Read is
        ' disabled instead.
        If DialogLogIn.DialogResult = Windows.Forms.DialogResult.OK Then
            resetAfterTimeOut(General.pwdEnabled)
        End If
    End Sub

    Private Sub TSM_LogIn_Click(sender As System.Object, e As System.EventArgs) Handles TSM_LogIn.Click
        Dim LogInDB As New DB_LogIn
        ' The role is saved before the dialog so that MainPanel_Obj_Settings, through
        ' changeSessionRole, runs only when the login actually changed it. The reset that follows
        ' drops the module panel and disables BT_Read whatever the outcome.
        Dim savedRole As CommonDll.General.SessionRoleEnum = CommonDll.General.SessionRole
        LogInDB.ShowDialog()
        If savedRole <> CommonDll.General.SessionRole Then changeSessionRole()
        resetAfterTimeOut(False)
        MainPanelSetup()
    End Sub

    Sub changeSessionRole()
        MainPanel_Obj_Settings()
    End Sub

    Private Sub MN_File_Click(sender As System.Object, e As System.EventArgs) Handles MN_File.Click
        ' Moving focus to BT_Write when the menu opens makes the control that held focus raise its
        ' Leave and Validating events first; the Settings and Module menus below do the same.
        Me.ActiveControl = BT_Write
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Me.ActiveControl = BT_Write
    End Sub

    Private Sub MN_Module_Click(sender As System.Object, e As System.EventArgs) Handles MN_Module.Click
        Me.ActiveControl = BT_Write
    End Sub

#End Region

End Class
