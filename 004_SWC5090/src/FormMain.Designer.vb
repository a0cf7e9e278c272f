Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Condizione richiesta da Windows Form Designer.
    'Può essere modificata utilizzando Windows Form Designer.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusProgress = New System.Windows.Forms.ToolStripProgressBar()
        Me.StatusClock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MN_Main = New System.Windows.Forms.MenuStrip()
        Me.MN_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_FileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_FileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_FileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MN_FilePreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_FilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MN_FileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Serial = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModbusMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperatureScaleMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FahrenheitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CelsiusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Module = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5060S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5072S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5072D = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5072S_087 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5072D_087 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5072S_096 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5072D_096 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5212Q = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5231E = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5232Q = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5233Q = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5240T = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5254S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5264S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5273S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5274S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5293S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5295S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModelD5294S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleModel5700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ModuleIdentify = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFactorySettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_AdvancedOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_LoadType = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Auto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_GenericLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Solenoid = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_LoadInterruption = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Unipolar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Bipolar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_InputImpedance = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Mirror = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_AlwaysOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_AlwaysON = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Hysteresis = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_OFF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_ON = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_InputRange = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_UnipolarD5264S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_BipolarD5264S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_AdvancedOptions_D5240T = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_AdvancedOptions_D5072R3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Output1Calibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.Output2Calibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_AdvancedOptions_D5264S = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputCalibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrainGaugeCalibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_AdvancedOptions_D5254S = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_MAINTENANCE_MODE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Acknowledgement_Alr = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_AdminOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_PasswordManagement = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_LogIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_HelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_HelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstallPP5092Drivers = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_HelpEULA = New System.Windows.Forms.ToolStripMenuItem()
        Me.MN_Updates = New System.Windows.Forms.ToolStripMenuItem()
        Me.BT_Write = New System.Windows.Forms.Button()
        Me.BT_Read = New System.Windows.Forms.Button()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LB_Info = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TM_TimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.LBL_ADMIN_MODE = New System.Windows.Forms.Label()
        Me.WaitingPanel = New SWC5090.WaitingPanel()
        Me.WritingPanel = New SWC5090.WritingPanel()
        Me.StatusBar.SuspendLayout()
        Me.MN_Main.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusText, Me.StatusProgress, Me.StatusClock})
        Me.StatusBar.Location = New System.Drawing.Point(0, 534)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(784, 24)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 15
        '
        'StatusText
        '
        Me.StatusText.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusText.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.StatusText.Name = "StatusText"
        Me.StatusText.Size = New System.Drawing.Size(517, 19)
        Me.StatusText.Spring = True
        Me.StatusText.Text = "Idle..."
        Me.StatusText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusProgress
        '
        Me.StatusProgress.AutoSize = False
        Me.StatusProgress.Margin = New System.Windows.Forms.Padding(1, 5, 1, 5)
        Me.StatusProgress.Name = "StatusProgress"
        Me.StatusProgress.Size = New System.Drawing.Size(100, 14)
        '
        'StatusClock
        '
        Me.StatusClock.AutoSize = False
        Me.StatusClock.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusClock.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.StatusClock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusClock.Name = "StatusClock"
        Me.StatusClock.Size = New System.Drawing.Size(150, 19)
        '
        'MN_Main
        '
        Me.MN_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_File, Me.SettingsToolStripMenuItem, Me.MN_Module, Me.MN_Help})
        Me.MN_Main.Location = New System.Drawing.Point(0, 0)
        Me.MN_Main.Name = "MN_Main"
        Me.MN_Main.Size = New System.Drawing.Size(784, 24)
        Me.MN_Main.TabIndex = 44
        Me.MN_Main.Text = "MenuStrip1"
        '
        'MN_File
        '
        Me.MN_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_FileOpen, Me.MN_FileSave, Me.MN_FileSaveAs, Me.ToolStripSeparator4, Me.MN_FilePreview, Me.MN_FilePrint, Me.ToolStripSeparator5, Me.MN_FileExit})
        Me.MN_File.Name = "MN_File"
        Me.MN_File.Size = New System.Drawing.Size(37, 20)
        Me.MN_File.Text = "File"
        '
        'MN_FileOpen
        '
        Me.MN_FileOpen.Name = "MN_FileOpen"
        Me.MN_FileOpen.Size = New System.Drawing.Size(143, 22)
        Me.MN_FileOpen.Text = "Open"
        '
        'MN_FileSave
        '
        Me.MN_FileSave.Enabled = False
        Me.MN_FileSave.Name = "MN_FileSave"
        Me.MN_FileSave.Size = New System.Drawing.Size(143, 22)
        Me.MN_FileSave.Text = "Save"
        '
        'MN_FileSaveAs
        '
        Me.MN_FileSaveAs.Enabled = False
        Me.MN_FileSaveAs.Name = "MN_FileSaveAs"
        Me.MN_FileSaveAs.Size = New System.Drawing.Size(143, 22)
        Me.MN_FileSaveAs.Text = "Save as..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(140, 6)
        '
        'MN_FilePreview
        '
        Me.MN_FilePreview.Enabled = False
        Me.MN_FilePreview.Name = "MN_FilePreview"
        Me.MN_FilePreview.Size = New System.Drawing.Size(143, 22)
        Me.MN_FilePreview.Text = "Print Preview"
        '
        'MN_FilePrint
        '
        Me.MN_FilePrint.Enabled = False
        Me.MN_FilePrint.Name = "MN_FilePrint"
        Me.MN_FilePrint.Size = New System.Drawing.Size(143, 22)
        Me.MN_FilePrint.Text = "Print"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(140, 6)
        '
        'MN_FileExit
        '
        Me.MN_FileExit.Name = "MN_FileExit"
        Me.MN_FileExit.Size = New System.Drawing.Size(143, 22)
        Me.MN_FileExit.Text = "Exit"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_Serial, Me.ModbusMenu, Me.TemperatureScaleMenu})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'MN_Serial
        '
        Me.MN_Serial.Name = "MN_Serial"
        Me.MN_Serial.Size = New System.Drawing.Size(171, 22)
        Me.MN_Serial.Text = "Serial"
        '
        'ModbusMenu
        '
        Me.ModbusMenu.Enabled = False
        Me.ModbusMenu.Name = "ModbusMenu"
        Me.ModbusMenu.Size = New System.Drawing.Size(171, 22)
        Me.ModbusMenu.Text = "Modbus"
        '
        'TemperatureScaleMenu
        '
        Me.TemperatureScaleMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FahrenheitToolStripMenuItem, Me.CelsiusToolStripMenuItem})
        Me.TemperatureScaleMenu.Name = "TemperatureScaleMenu"
        Me.TemperatureScaleMenu.Size = New System.Drawing.Size(171, 22)
        Me.TemperatureScaleMenu.Text = "Temperature Scale"
        Me.TemperatureScaleMenu.Visible = False
        '
        'FahrenheitToolStripMenuItem
        '
        Me.FahrenheitToolStripMenuItem.Name = "FahrenheitToolStripMenuItem"
        Me.FahrenheitToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.FahrenheitToolStripMenuItem.Text = "Fahrenheit"
        '
        'CelsiusToolStripMenuItem
        '
        Me.CelsiusToolStripMenuItem.Name = "CelsiusToolStripMenuItem"
        Me.CelsiusToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.CelsiusToolStripMenuItem.Text = "Celsius"
        '
        'MN_Module
        '
        Me.MN_Module.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_ModuleModel, Me.MN_ModuleIdentify, Me.LoadFactorySettings, Me.MN_AdvancedOptions, Me.MN_InputRange, Me.MN_AdvancedOptions_D5240T, Me.MN_AdvancedOptions_D5072R3, Me.MN_AdvancedOptions_D5264S, Me.MN_AdvancedOptions_D5254S})
        Me.MN_Module.Name = "MN_Module"
        Me.MN_Module.Size = New System.Drawing.Size(60, 20)
        Me.MN_Module.Text = "Module"
        '
        'MN_ModuleModel
        '
        Me.MN_ModuleModel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_ModuleModelD5060S, Me.MN_ModuleModelD5072S, Me.MN_ModuleModelD5072D, Me.MN_ModuleModelD5072S_087, Me.MN_ModuleModelD5072D_087, Me.MN_ModuleModelD5072S_096, Me.MN_ModuleModelD5072D_096, Me.MN_ModuleModelD5212Q, Me.MN_ModuleModelD5231E, Me.MN_ModuleModelD5232Q, Me.MN_ModuleModelD5233Q, Me.MN_ModuleModelD5240T, Me.MN_ModuleModelD5254S, Me.MN_ModuleModelD5264S, Me.MN_ModuleModelD5273S, Me.MN_ModuleModelD5274S, Me.MN_ModuleModelD5293S, Me.MN_ModuleModelD5295S, Me.MN_ModuleModelD5294S, Me.MN_ModuleModel5700})
        Me.MN_ModuleModel.Name = "MN_ModuleModel"
        Me.MN_ModuleModel.Size = New System.Drawing.Size(187, 22)
        Me.MN_ModuleModel.Text = "Select Model"
        '
        'MN_ModuleModelD5060S
        '
        Me.MN_ModuleModelD5060S.Name = "MN_ModuleModelD5060S"
        Me.MN_ModuleModelD5060S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5060S.Text = "D5060S"
        '
        'MN_ModuleModelD5072S
        '
        Me.MN_ModuleModelD5072S.Name = "MN_ModuleModelD5072S"
        Me.MN_ModuleModelD5072S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5072S.Text = "D5072S\D6072S, D5072S-099\D6072S-099"
        '
        'MN_ModuleModelD5072D
        '
        Me.MN_ModuleModelD5072D.Name = "MN_ModuleModelD5072D"
        Me.MN_ModuleModelD5072D.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5072D.Text = "D5072D\D6072D, D5072D-099\D6072D-099"
        '
        'MN_ModuleModelD5072S_087
        '
        Me.MN_ModuleModelD5072S_087.Name = "MN_ModuleModelD5072S_087"
        Me.MN_ModuleModelD5072S_087.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5072S_087.Text = "D5072S-087\D6072S-087"
        '
        'MN_ModuleModelD5072D_087
        '
        Me.MN_ModuleModelD5072D_087.Name = "MN_ModuleModelD5072D_087"
        Me.MN_ModuleModelD5072D_087.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5072D_087.Text = "D5072D-087\D6072D-087"
        '
        'MN_ModuleModelD5072S_096
        '
        Me.MN_ModuleModelD5072S_096.Name = "MN_ModuleModelD5072S_096"
        Me.MN_ModuleModelD5072S_096.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5072S_096.Text = "D5072S-096\D6072S-096"
        '
        'MN_ModuleModelD5072D_096
        '
        Me.MN_ModuleModelD5072D_096.Name = "MN_ModuleModelD5072D_096"
        Me.MN_ModuleModelD5072D_096.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5072D_096.Text = "D5072D-096\D6072D-096"
        '
        'MN_ModuleModelD5212Q
        '
        Me.MN_ModuleModelD5212Q.Name = "MN_ModuleModelD5212Q"
        Me.MN_ModuleModelD5212Q.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5212Q.Text = "D5212Q\D6212Q"
        '
        'MN_ModuleModelD5231E
        '
        Me.MN_ModuleModelD5231E.Name = "MN_ModuleModelD5231E"
        Me.MN_ModuleModelD5231E.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5231E.Text = "D5231E\D6231E"
        '
        'MN_ModuleModelD5232Q
        '
        Me.MN_ModuleModelD5232Q.Name = "MN_ModuleModelD5232Q"
        Me.MN_ModuleModelD5232Q.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5232Q.Text = "D5232Q\D6232Q"
        '
        'MN_ModuleModelD5233Q
        '
        Me.MN_ModuleModelD5233Q.Name = "MN_ModuleModelD5233Q"
        Me.MN_ModuleModelD5233Q.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5233Q.Text = "D5233Q\D6233Q"
        '
        'MN_ModuleModelD5240T
        '
        Me.MN_ModuleModelD5240T.Name = "MN_ModuleModelD5240T"
        Me.MN_ModuleModelD5240T.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5240T.Text = "D5240T"
        '
        'MN_ModuleModelD5254S
        '
        Me.MN_ModuleModelD5254S.Name = "MN_ModuleModelD5254S"
        Me.MN_ModuleModelD5254S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5254S.Text = "D5254S\D6254S"
        '
        'MN_ModuleModelD5264S
        '
        Me.MN_ModuleModelD5264S.Name = "MN_ModuleModelD5264S"
        Me.MN_ModuleModelD5264S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5264S.Text = "D5264S\D6264S"
        '
        'MN_ModuleModelD5273S
        '
        Me.MN_ModuleModelD5273S.Name = "MN_ModuleModelD5273S"
        Me.MN_ModuleModelD5273S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5273S.Text = "D5273S\D6273S"
        '
        'MN_ModuleModelD5274S
        '
        Me.MN_ModuleModelD5274S.Name = "MN_ModuleModelD5274S"
        Me.MN_ModuleModelD5274S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5274S.Text = "D5274S"
        '
        'MN_ModuleModelD5293S
        '
        Me.MN_ModuleModelD5293S.Name = "MN_ModuleModelD5293S"
        Me.MN_ModuleModelD5293S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5293S.Text = "D5293S"
        '
        'MN_ModuleModelD5295S
        '
        Me.MN_ModuleModelD5295S.Name = "MN_ModuleModelD5295S"
        Me.MN_ModuleModelD5295S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5295S.Text = "D5295S"
        '
        'MN_ModuleModelD5294S
        '
        Me.MN_ModuleModelD5294S.Name = "MN_ModuleModelD5294S"
        Me.MN_ModuleModelD5294S.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModelD5294S.Text = "D5294S"
        '
        'MN_ModuleModel5700
        '
        Me.MN_ModuleModel5700.Name = "MN_ModuleModel5700"
        Me.MN_ModuleModel5700.Size = New System.Drawing.Size(296, 22)
        Me.MN_ModuleModel5700.Text = "5700/5700-110"
        '
        'MN_ModuleIdentify
        '
        Me.MN_ModuleIdentify.Enabled = False
        Me.MN_ModuleIdentify.Name = "MN_ModuleIdentify"
        Me.MN_ModuleIdentify.Size = New System.Drawing.Size(187, 22)
        Me.MN_ModuleIdentify.Text = "Show Identification"
        '
        'LoadFactorySettings
        '
        Me.LoadFactorySettings.Name = "LoadFactorySettings"
        Me.LoadFactorySettings.Size = New System.Drawing.Size(187, 22)
        Me.LoadFactorySettings.Text = "Load Factory Settings"
        Me.LoadFactorySettings.Visible = False
        '
        'MN_AdvancedOptions
        '
        Me.MN_AdvancedOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_LoadType, Me.MN_LoadInterruption, Me.MN_InputImpedance, Me.MN_Hysteresis})
        Me.MN_AdvancedOptions.Name = "MN_AdvancedOptions"
        Me.MN_AdvancedOptions.Size = New System.Drawing.Size(187, 22)
        Me.MN_AdvancedOptions.Text = "Advanced Options"
        Me.MN_AdvancedOptions.Visible = False
        '
        'MN_LoadType
        '
        Me.MN_LoadType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_Auto, Me.MN_GenericLoad, Me.MN_Solenoid})
        Me.MN_LoadType.Name = "MN_LoadType"
        Me.MN_LoadType.Size = New System.Drawing.Size(166, 22)
        Me.MN_LoadType.Text = "Load Type"
        '
        'MN_Auto
        '
        Me.MN_Auto.Name = "MN_Auto"
        Me.MN_Auto.Size = New System.Drawing.Size(143, 22)
        Me.MN_Auto.Text = "Auto"
        '
        'MN_GenericLoad
        '
        Me.MN_GenericLoad.Name = "MN_GenericLoad"
        Me.MN_GenericLoad.Size = New System.Drawing.Size(143, 22)
        Me.MN_GenericLoad.Text = "Generic Load"
        '
        'MN_Solenoid
        '
        Me.MN_Solenoid.Name = "MN_Solenoid"
        Me.MN_Solenoid.Size = New System.Drawing.Size(143, 22)
        Me.MN_Solenoid.Text = "Solenoid"
        '
        'MN_LoadInterruption
        '
        Me.MN_LoadInterruption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_Unipolar, Me.MN_Bipolar})
        Me.MN_LoadInterruption.Name = "MN_LoadInterruption"
        Me.MN_LoadInterruption.Size = New System.Drawing.Size(166, 22)
        Me.MN_LoadInterruption.Text = "Load interruption"
        '
        'MN_Unipolar
        '
        Me.MN_Unipolar.Name = "MN_Unipolar"
        Me.MN_Unipolar.Size = New System.Drawing.Size(119, 22)
        Me.MN_Unipolar.Text = "Unipolar"
        '
        'MN_Bipolar
        '
        Me.MN_Bipolar.Name = "MN_Bipolar"
        Me.MN_Bipolar.Size = New System.Drawing.Size(119, 22)
        Me.MN_Bipolar.Text = "Bipolar"
        '
        'MN_InputImpedance
        '
        Me.MN_InputImpedance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_Mirror, Me.MN_AlwaysOff, Me.MN_AlwaysON})
        Me.MN_InputImpedance.Name = "MN_InputImpedance"
        Me.MN_InputImpedance.Size = New System.Drawing.Size(166, 22)
        Me.MN_InputImpedance.Text = "Input impedance"
        '
        'MN_Mirror
        '
        Me.MN_Mirror.Name = "MN_Mirror"
        Me.MN_Mirror.Size = New System.Drawing.Size(135, 22)
        Me.MN_Mirror.Text = "Mirror"
        '
        'MN_AlwaysOff
        '
        Me.MN_AlwaysOff.Name = "MN_AlwaysOff"
        Me.MN_AlwaysOff.Size = New System.Drawing.Size(135, 22)
        Me.MN_AlwaysOff.Text = "Always OFF"
        '
        'MN_AlwaysON
        '
        Me.MN_AlwaysON.Name = "MN_AlwaysON"
        Me.MN_AlwaysON.Size = New System.Drawing.Size(135, 22)
        Me.MN_AlwaysON.Text = "Always ON"
        '
        'MN_Hysteresis
        '
        Me.MN_Hysteresis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_OFF, Me.MN_ON})
        Me.MN_Hysteresis.Name = "MN_Hysteresis"
        Me.MN_Hysteresis.Size = New System.Drawing.Size(166, 22)
        Me.MN_Hysteresis.Text = "Hysteresis"
        '
        'MN_OFF
        '
        Me.MN_OFF.Name = "MN_OFF"
        Me.MN_OFF.Size = New System.Drawing.Size(95, 22)
        Me.MN_OFF.Text = "OFF"
        '
        'MN_ON
        '
        Me.MN_ON.Name = "MN_ON"
        Me.MN_ON.Size = New System.Drawing.Size(95, 22)
        Me.MN_ON.Text = "ON"
        '
        'MN_InputRange
        '
        Me.MN_InputRange.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_UnipolarD5264S, Me.MN_BipolarD5264S})
        Me.MN_InputRange.Name = "MN_InputRange"
        Me.MN_InputRange.Size = New System.Drawing.Size(187, 22)
        Me.MN_InputRange.Text = "Input range"
        Me.MN_InputRange.Visible = False
        '
        'MN_UnipolarD5264S
        '
        Me.MN_UnipolarD5264S.Name = "MN_UnipolarD5264S"
        Me.MN_UnipolarD5264S.Size = New System.Drawing.Size(119, 22)
        Me.MN_UnipolarD5264S.Text = "Unipolar"
        '
        'MN_BipolarD5264S
        '
        Me.MN_BipolarD5264S.Name = "MN_BipolarD5264S"
        Me.MN_BipolarD5264S.Size = New System.Drawing.Size(119, 22)
        Me.MN_BipolarD5264S.Text = "Bipolar"
        '
        'MN_AdvancedOptions_D5240T
        '
        Me.MN_AdvancedOptions_D5240T.Name = "MN_AdvancedOptions_D5240T"
        Me.MN_AdvancedOptions_D5240T.Size = New System.Drawing.Size(187, 22)
        Me.MN_AdvancedOptions_D5240T.Text = "Advanced Options"
        Me.MN_AdvancedOptions_D5240T.Visible = False
        '
        'MN_AdvancedOptions_D5072R3
        '
        Me.MN_AdvancedOptions_D5072R3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Output1Calibration, Me.Output2Calibration})
        Me.MN_AdvancedOptions_D5072R3.Name = "MN_AdvancedOptions_D5072R3"
        Me.MN_AdvancedOptions_D5072R3.Size = New System.Drawing.Size(187, 22)
        Me.MN_AdvancedOptions_D5072R3.Text = "Advanced Options"
        Me.MN_AdvancedOptions_D5072R3.Visible = False
        '
        'Output1Calibration
        '
        Me.Output1Calibration.Name = "Output1Calibration"
        Me.Output1Calibration.Size = New System.Drawing.Size(177, 22)
        Me.Output1Calibration.Text = "Output1 calibration"
        '
        'Output2Calibration
        '
        Me.Output2Calibration.Name = "Output2Calibration"
        Me.Output2Calibration.Size = New System.Drawing.Size(177, 22)
        Me.Output2Calibration.Text = "Output2 calibration"
        '
        'MN_AdvancedOptions_D5264S
        '
        Me.MN_AdvancedOptions_D5264S.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OutputCalibration, Me.StrainGaugeCalibration})
        Me.MN_AdvancedOptions_D5264S.Name = "MN_AdvancedOptions_D5264S"
        Me.MN_AdvancedOptions_D5264S.Size = New System.Drawing.Size(187, 22)
        Me.MN_AdvancedOptions_D5264S.Text = "Advanced Options"
        '
        'OutputCalibration
        '
        Me.OutputCalibration.Name = "OutputCalibration"
        Me.OutputCalibration.Size = New System.Drawing.Size(199, 22)
        Me.OutputCalibration.Text = "Output calibration"
        '
        'StrainGaugeCalibration
        '
        Me.StrainGaugeCalibration.Name = "StrainGaugeCalibration"
        Me.StrainGaugeCalibration.Size = New System.Drawing.Size(199, 22)
        Me.StrainGaugeCalibration.Text = "Strain gauge calibration"
        '
        'MN_AdvancedOptions_D5254S
        '
        Me.MN_AdvancedOptions_D5254S.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MN_MAINTENANCE_MODE, Me.MN_Acknowledgement_Alr})
        Me.MN_AdvancedOptions_D5254S.Name = "MN_AdvancedOptions_D5254S"
        Me.MN_AdvancedOptions_D5254S.Size = New System.Drawing.Size(187, 22)
        Me.MN_AdvancedOptions_D5254S.Text = "Advanced Options"
        '
        'MN_MAINTENANCE_MODE
        '
        Me.MN_MAINTENANCE_MODE.Name = "MN_MAINTENANCE_MODE"
        Me.MN_MAINTENANCE_MODE.Size = New System.Drawing.Size(212, 22)
        Me.MN_MAINTENANCE_MODE.Text = "Maintenance mode"
        '
        'MN_Acknowledgement_Alr
        '
        Me.MN_Acknowledgement_Alr.Name = "MN_Acknowledgement_Alr"
        Me.MN_Acknowledgement_Alr.Size = New System.Drawing.Size(212, 22)
        Me.MN_Acknowledgement_Alr.Text = "Acknowledgement alarms"
        '
        'MN_Help
        '
        Me.MN_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_AdminOption, Me.TSM_LogIn, Me.MN_HelpAbout, Me.MN_HelpHelp, Me.InstallPP5092Drivers, Me.MN_HelpEULA, Me.MN_Updates})
        Me.MN_Help.Name = "MN_Help"
        Me.MN_Help.Size = New System.Drawing.Size(24, 20)
        Me.MN_Help.Text = "?"
        '
        'TSM_AdminOption
        '
        Me.TSM_AdminOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_PasswordManagement})
        Me.TSM_AdminOption.Name = "TSM_AdminOption"
        Me.TSM_AdminOption.Size = New System.Drawing.Size(193, 22)
        Me.TSM_AdminOption.Text = "Administrator tools"
        '
        'TSM_PasswordManagement
        '
        Me.TSM_PasswordManagement.Name = "TSM_PasswordManagement"
        Me.TSM_PasswordManagement.Size = New System.Drawing.Size(198, 22)
        Me.TSM_PasswordManagement.Text = "Password management"
        '
        'TSM_LogIn
        '
        Me.TSM_LogIn.Name = "TSM_LogIn"
        Me.TSM_LogIn.Size = New System.Drawing.Size(193, 22)
        Me.TSM_LogIn.Text = "Log in"
        '
        'MN_HelpAbout
        '
        Me.MN_HelpAbout.Name = "MN_HelpAbout"
        Me.MN_HelpAbout.Size = New System.Drawing.Size(193, 22)
        Me.MN_HelpAbout.Text = "About SWC5090"
        '
        'MN_HelpHelp
        '
        Me.MN_HelpHelp.Name = "MN_HelpHelp"
        Me.MN_HelpHelp.Size = New System.Drawing.Size(193, 22)
        Me.MN_HelpHelp.Text = "Help"
        '
        'InstallPP5092Drivers
        '
        Me.InstallPP5092Drivers.Name = "InstallPP5092Drivers"
        Me.InstallPP5092Drivers.Size = New System.Drawing.Size(193, 22)
        Me.InstallPP5092Drivers.Text = "Install PPC5092 Drivers"
        '
        'MN_HelpEULA
        '
        Me.MN_HelpEULA.Name = "MN_HelpEULA"
        Me.MN_HelpEULA.Size = New System.Drawing.Size(193, 22)
        Me.MN_HelpEULA.Text = "Show EULA"
        '
        'MN_Updates
        '
        Me.MN_Updates.Name = "MN_Updates"
        Me.MN_Updates.Size = New System.Drawing.Size(193, 22)
        Me.MN_Updates.Text = "Updates"
        '
        'BT_Write
        '
        Me.BT_Write.Location = New System.Drawing.Point(655, 3)
        Me.BT_Write.Name = "BT_Write"
        Me.BT_Write.Size = New System.Drawing.Size(120, 20)
        Me.BT_Write.TabIndex = 0
        Me.BT_Write.Text = "Store to device"
        Me.BT_Write.UseVisualStyleBackColor = True
        '
        'BT_Read
        '
        Me.BT_Read.Location = New System.Drawing.Point(530, 3)
        Me.BT_Read.Name = "BT_Read"
        Me.BT_Read.Size = New System.Drawing.Size(120, 20)
        Me.BT_Read.TabIndex = 1
        Me.BT_Read.Text = "Load from device"
        Me.BT_Read.UseVisualStyleBackColor = True
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'ClockTimer1
        '
        Me.ClockTimer1.Enabled = True
        Me.ClockTimer1.Interval = 500
        '
        'LB_Info
        '
        Me.LB_Info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_Info.Location = New System.Drawing.Point(490, 28)
        Me.LB_Info.Name = "LB_Info"
        Me.LB_Info.Size = New System.Drawing.Size(280, 170)
        Me.LB_Info.TabIndex = 49
        Me.LB_Info.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No module Selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Module >> Sele" & _
            "ct Model" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from top menu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or push Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read from Module"
        Me.LB_Info.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TM_TimeOut
        '
        Me.TM_TimeOut.Interval = 1000
        '
        'LBL_ADMIN_MODE
        '
        Me.LBL_ADMIN_MODE.AutoSize = True
        Me.LBL_ADMIN_MODE.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBL_ADMIN_MODE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ADMIN_MODE.Location = New System.Drawing.Point(285, 5)
        Me.LBL_ADMIN_MODE.Name = "LBL_ADMIN_MODE"
        Me.LBL_ADMIN_MODE.Size = New System.Drawing.Size(215, 16)
        Me.LBL_ADMIN_MODE.TabIndex = 55
        Me.LBL_ADMIN_MODE.Text = "SWC5090 in Administator mode. "
        Me.LBL_ADMIN_MODE.Visible = False
        '
        'WaitingPanel
        '
        Me.WaitingPanel.Location = New System.Drawing.Point(2, 25)
        Me.WaitingPanel.Name = "WaitingPanel"
        Me.WaitingPanel.Size = New System.Drawing.Size(780, 510)
        Me.WaitingPanel.TabIndex = 0
        Me.WaitingPanel.Visible = False
        '
        'WritingPanel
        '
        Me.WritingPanel.Location = New System.Drawing.Point(2, 25)
        Me.WritingPanel.Name = "WritingPanel"
        Me.WritingPanel.Size = New System.Drawing.Size(780, 510)
        Me.WritingPanel.TabIndex = 53
        Me.WritingPanel.Visible = False
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 558)
        Me.Controls.Add(Me.LBL_ADMIN_MODE)
        Me.Controls.Add(Me.LB_Info)
        Me.Controls.Add(Me.BT_Write)
        Me.Controls.Add(Me.BT_Read)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.MN_Main)
        Me.Controls.Add(Me.WaitingPanel)
        Me.Controls.Add(Me.WritingPanel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MN_Main
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 597)
        Me.MinimumSize = New System.Drawing.Size(800, 597)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GalleVel - SWC5090 Configuration Software - D5000\D6000 Series Conf" & _
            "iguration Software"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MN_Main.ResumeLayout(False)
        Me.MN_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
End Class
