Imports CommonDll
Imports CommonDll.General
Imports CommonDll.ASCII

''' <summary>
''' The Modbus twin of ASCII_MenuItems: each Modbus model's offline selection (the panel of the
''' most recent software revision, with its default file), Load Factory Settings, the temperature
''' scale and the D5264S and D5072 menu entries.
''' </summary>
Public Class ModBus_MenuItems

    Public Sub Modbus_D5072S(ByVal sender As Object)
        If OffLine_Cfg("D5072S\D6072S, D5072S-099\D6072S-099", sender, ModelTypes.D5072S, New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain), 0, 5) Then
            CurrentPanel.Load_ModuleD5072S()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5072D(ByVal sender As Object)
        If OffLine_Cfg("D5072D\D6072D, D5072D-099\D6072D-099", sender, ModelTypes.D5072D, New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain), 0, 5) Then
            CurrentPanel.Load_ModuleD5072D()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5072S_087(ByVal sender As Object)
        If OffLine_Cfg("D5072S-087\D6072S-087", sender, ModelTypes.D5072S, New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain), 1, 5) Then
            CurrentPanel.Load_ModuleD5072S()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5072D_087(ByVal sender As Object)
        If OffLine_Cfg("D5072D-087\D6072D-087", sender, ModelTypes.D5072D, New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(FormMain), 1, 5) Then
            CurrentPanel.Load_ModuleD5072D()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5072S_096(ByVal sender As Object)
        If OffLine_Cfg("D5072S-096\D6072S-096", sender, ModelTypes.D5072S, New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain), 4, 5) Then
            CurrentPanel.Load_ModuleD5072S()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5072D_096(ByVal sender As Object)
        If OffLine_Cfg("D5072D-096\D6072D-096", sender, ModelTypes.D5072D, New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(FormMain), 4, 5) Then
            CurrentPanel.Load_ModuleD5072D()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5273S(ByVal sender As Object)
        If OffLine_Cfg("D5273S\D6273S", sender, ModelTypes.D5273S, New D5072_73_Rev3.Pnl_D5072_Rev3(FormMain), 0, 5) Then
            CurrentPanel.Load_Module()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5274S(ByVal sender As Object)
        If OffLine_Cfg("D5274S", sender, ModelTypes.D5274S, New D5274S_Rev3.Pnl_D5274S_Rev3(FormMain), 0, 2) Then
            CurrentPanel.Load_ModuleD5274S()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5060S(ByVal sender As Object)
        If OffLine_Cfg("D5060S", sender, ModelTypes.D5060S, New D5060S_Rev0.Pnl_D5060S_Rev0(FormMain), 0, 0) Then
            CurrentPanel.Load_ModuleD5060S()
            Load_Defaults()
        End If
    End Sub

    Public Sub ModBus_D5264S(ByVal sender As Object)
        If OffLine_Cfg("D5264S\D6264S", sender, ModelTypes.D5264S, New D5264S_Rev6.Pnl_5264_Rev6(FormMain), 0, 5) Then
            CurrentPanel.Load_Module()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5231E(ByVal sender As Object)
        If OffLine_Cfg("D5231E\D6231E", sender, ModelTypes.D5231E, New D5231_Rev6.Pnl_5231(FormMain), 0, 2) Then
            CurrentPanel.Load_ModuleD5231E()
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5232Q(ByVal sender As Object)
        If OffLine_Cfg("D5232Q\D6232Q", sender, ModelTypes.D5232Q, New D5233Q_Rev0.Pnl_5233Q_Rev0(FormMain), 0, 0) Then
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5233Q(ByVal sender As Object)
        If OffLine_Cfg("D5233Q\D6233Q", sender, ModelTypes.D5233Q, New D5233Q_Rev0.Pnl_5233Q_Rev0(FormMain), 0, 0) Then
            Load_Defaults()
        End If
    End Sub

    Public Sub Modbus_D5700(ByVal sender As Object)
        If OffLine_Cfg("Hart multiplexer modem 5700/5700-110", sender, ModelTypes.HartMux5700, New D5700_Rev2.Pnl_D5700_Rev2(FormMain), 0, 0) Then
            CurrentPanel.Load_Module()
            Load_Defaults()
            MODBUS_Panel.Coll_D5700()
            MODBUS_Panel.DebugMode_D5700()
        End If
    End Sub

    ''' <summary>
    ''' Shows the panel chosen offline and fills it from the model's default file. DefaultSettings
    ''' is True only around Load_Settings, so that the default file is read without asking.
    ''' </summary>
    Private Sub Load_Defaults()
        ReadModule = True
        ClickCloseBtn = False
        Star = True
        FormMain.Controls.Add(CurrentPanel)
        FormMain.MainPanelSetup()
        DefaultSettings = True
        Load_Settings()
        DefaultSettings = False
    End Sub

#Region "Load Settings"

    ''' <summary>
    ''' Reads Defaults\Rev[software revision]\[model].cfg beside the program into the current panel:
    ''' the model is the ModelTypes name, with _087 or _096 for those option codes.
    ''' </summary>
    Public Sub Load_Settings()

        Dim Model As String = CType(D5000ModelIndex, ModelTypes).ToString()
        If Option_Code = 1 Then Model &= "_087"
        If Option_Code = 4 Then Model &= "_096"

        Btn_Read = True
        ReadModule = False
        Star = False

        FileName = Application.StartupPath & "\Defaults\Rev" & CurrentSoftCode & "\" & Model & ".cfg"
        If ReloadFromFile() Then
            AnyChange = False
            FormMain.MainPanelSetup()
            CurrentPanel.ReadFromFile()
        End If

        FormMain.BT_Write.Enabled = True
        AnyChange = False
        FormMain.UpdateTitle()
        FormMain.MN_ModuleIdentify.Enabled = True
        Btn_Read = False
        ReadModule = True
        Star = True

    End Sub

    ''' <summary>
    ''' Reads the configuration named by FileName into the current panel, after asking when a model
    ''' is loaded and the defaults are not being set up. Returns whether it was read.
    ''' </summary>
    Private Function ReloadFromFile() As Boolean

        FormMain.Reset_ToolStripModuleMenu()

        If D5000ModelIndex > 0 And Not DefaultSettings Then
            If Not AskModuleReload("Module Configuration will be reloaded from File!") Then Return False
        End If

        If Not MODBUS_Communication.ReadconfigurationFromFile(CurrentPanel) Then
            FormMain.MainPanelSetup()
            Star = True
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' The scale is applied as on the ASCII link, to the models that show the Temperature Scale menu.
    ''' </summary>
    Friend Sub TemperatureScale()
        If FormMain.TemperatureScaleMenu.Available Then ASCII_Item.TemperatureScale()
    End Sub

#End Region

    ''' <summary>
    ''' The scale and the D5264S input range and strain gauge calibration act on the panel alike on
    ''' both links.
    ''' </summary>
    Public Sub ModBus_Fahrenheit(ByVal sender As Object)
        ASCII_Item.ASCII_Fahrenheit(sender)
    End Sub

    Public Sub ModBus_Celsius(ByVal sender As Object)
        ASCII_Item.ASCII_Celsius(sender)
    End Sub

    Public Sub Modbus_D5264S_Unipolar(ByVal sender As Object)
        ASCII_Item.ASCII_D5264S_Unipolar(sender)
    End Sub

    Public Sub ModBus_D5264S_Bipolar(ByVal sender As Object)
        ASCII_Item.ASCII_D5264S_Bipolar(sender)
    End Sub

    Public Sub ModBus_D5264S_StrainGaugeCalibration(ByVal sender As Object)
        ASCII_Item.ASCII_D5264S_StrainGaugeCalibration(sender)
    End Sub

    Public Sub ModBus_D5264S_OutCalibration(ByVal sender As Object)
        CurrentPanel.Pnl_UserCalibration.BringToFront()
        CurrentPanel.Pnl_UserCalibration.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the user calibration of output 1 or 2 (its Id) on that output's page.
    ''' </summary>
    Public Sub ModBus_D5072R3_Out1Calibration(ByVal sender As Object)
        OutCalibration(CurrentPanel.Pnl_Output1.Pnl_UserCalibration, 1)
    End Sub

    Public Sub ModBus_D5072R3_Out2Calibration(ByVal sender As Object)
        OutCalibration(CurrentPanel.Pnl_Output2.Pnl_UserCalibration, 2)
    End Sub

    Private Sub OutCalibration(ByVal Pnl As Object, ByVal Id As UShort)
        Pnl.Id = Id
        Pnl.BringToFront()
        Pnl.Visible = True
    End Sub

    ''' <summary>
    ''' Switches to offline Modbus mode for one module model, with the identity codes of the
    ''' revision chosen. Returns False, changing nothing, when a model is already loaded and the user
    ''' declines the reset.
    ''' </summary>
    Private Function OffLine_Cfg(ByVal DeviceName As String, ByVal sender As Object, ByVal DeviceType As ModelTypes, ByVal Pnl As Object, ByVal OptCode As UShort, ByVal SoftCode As UShort) As Boolean

        If D5000ModelIndex > 0 Then
            If Not MsgYesNo("Configuration will be reset to " & DeviceName & " Default!" & vbCrLf & " Proceed?") Then Return False
            FormMain.Controls.Remove(CurrentPanel)
            If CurrentPanel IsNot Nothing Then CurrentPanel.Dispose()
            CurrentPanel = Nothing
        End If

        Star = False
        AnyChange = False
        Dim itm As ToolStripMenuItem = sender
        FormMain.ModuleItemsUncheck(itm.Owner)
        itm.Checked = True
        D5000ModelIndex = DeviceType
        ModuleFileName = ""

        If CurrentPanel Is Nothing Then CurrentPanel = Pnl
        CurrentPanel.BorderStyle = BorderStyle.Fixed3D
        CurrentSoftCode = SoftCode
        Option_Code = OptCode
        BarrierModel = DeviceName

        If CommunicationType = CommunicationEnum.ModBus_Group2 Then
            ModbusInfo3.gmCode.value = 18253
            ModbusInfo3.instCode.value = DeviceType
            ModbusInfo3.optCode.value = OptCode
            ModbusInfo3.swCode.value = SoftCode
            FormMain.MN_ModuleIdentify.Enabled = True
        Else
            FormMain.ModuBus_Standard(DeviceType, 1, OptCode, SoftCode)
        End If
        FormMain.ResizeFunction(CurrentPanel)
        Return True

    End Function

End Class
