' Declares part of the main window form: two INI file-name constants, the designer component
' container, and a seconds counter. It also declares the timers, menu items, status label, waiting
' and writing panels and file dialogs whose events the form handles.
Imports System.ComponentModel
Imports System.Threading
Imports CommonDLL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

#Region " Constants "

    ''' <summary>
    ''' This holds only a bare file name with no folder, so any path built from it depends on the
    ''' directory it is joined with.
    ''' </summary>
    Private Const IniFileName As String = "SWC5090.ini"
    Private Const IniAdminName As String = "app.ini"

#End Region

#Region " Properties "

#End Region

#Region " Components "

    ''' <summary>
    ''' This holds designer-created components such as timers so they can be disposed together
    ''' through the IContainer.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

#Region " Local MenuStrip "

#End Region

#Region " Local Toolbar "

#End Region

#Region " Other MenuStrip "

    ''' <summary>
    ''' These are declared WithEvents so Handles clauses can bind to them. Assigning a new object to
    ''' any of these fields detaches those handlers from the old object and attaches them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents TickTimer As System.Windows.Forms.Timer
    Friend WithEvents MN_ModuleModelD5273S As ToolStripMenuItem
    Friend WithEvents LoadFactorySettings As ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MN_Serial As ToolStripMenuItem
    Friend WithEvents ModbusMenu As ToolStripMenuItem
    Friend WithEvents TemperatureScaleMenu As ToolStripMenuItem
    Friend WithEvents FahrenheitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CelsiusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MN_Updates As ToolStripMenuItem
    Friend WithEvents InstallPP5092Drivers As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5231E As ToolStripMenuItem
    Friend WithEvents ClockTimer1 As System.Windows.Forms.Timer
    Friend WithEvents LB_Info As Label
    Friend WithEvents WaitingPanel As WaitingPanel
    Friend WithEvents WritingPanel As WritingPanel
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents MN_ModuleModelD5295S As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5240T As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5254S As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5264S As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5212Q As ToolStripMenuItem
    Friend WithEvents MN_AdvancedOptions_D5072R3 As ToolStripMenuItem
    Friend WithEvents Output1Calibration As ToolStripMenuItem
    Friend WithEvents Output2Calibration As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5072S_087 As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5072D_087 As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5072S_096 As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5072D_096 As ToolStripMenuItem
    Friend WithEvents MN_AdvancedOptions_D5264S As ToolStripMenuItem
    Friend WithEvents OutputCalibration As ToolStripMenuItem
    Friend WithEvents MN_AdvancedOptions_D5254S As ToolStripMenuItem
    Friend WithEvents MN_MAINTENANCE_MODE As ToolStripMenuItem
    Friend WithEvents MN_Acknowledgement_Alr As ToolStripMenuItem
    Friend WithEvents StrainGaugeCalibration As ToolStripMenuItem
    Friend WithEvents MN_ModuleModel5700 As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5274S As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5232Q As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5233Q As ToolStripMenuItem
    Friend WithEvents TSM_AdminOption As ToolStripMenuItem
    Friend WithEvents TSM_PasswordManagement As ToolStripMenuItem
    Friend WithEvents TSM_LogIn As ToolStripMenuItem
    Friend WithEvents MN_ModuleModelD5060S As ToolStripMenuItem

#End Region

#Region " Properties "

    ''' <summary>
    ''' As a ULong this starts at 0 and can never be negative. Its maximum is
    ''' 18,446,744,073,709,551,615, so adding one per second would take far longer than any run
    ''' before it overflowed.
    ''' </summary>
    Private SecondsCount As ULong

#End Region

End Class
