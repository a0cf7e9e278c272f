' Declares part of the main form: it imports serial-port, threading and several solenoid
' namespaces, and holds the form's load-type and option menu items as public WithEvents fields, so
' handlers declared with Handles clauses can bind to their events.
Imports System.IO.Ports
Imports System.Threading
Imports D5231_Rev_6.Solenoid
Imports D5254S_Rev4.Solenoid
Imports D5293S_94S_95S_Rev2.Solenoid
Imports D5264S_Rev1_2.Solenoid
Imports D5212Q_Rev2.Solenoid
Imports D5072_73_Rev1.Solenoid
Imports D5274S_Rev4.Solenoid
Partial Public Class FormMain
    Inherits Form
    Implements IMessageFilter     'Instance of intercepting messages (Mouse + Keyboard + Denied messages)
    ''' <summary>
    ''' Public WithEvents fields can be read and reassigned from outside the form, and reassigning
    ''' one moves its Handles bindings to the new item.
    ''' </summary>
    Public WithEvents MN_LoadType As ToolStripMenuItem
    Public WithEvents MN_Auto As ToolStripMenuItem
    Public WithEvents MN_GenericLoad As ToolStripMenuItem
    Public WithEvents MN_Solenoid As ToolStripMenuItem
    Public WithEvents MN_LoadInterruption As ToolStripMenuItem
    Public WithEvents MN_Unipolar As ToolStripMenuItem
    Public WithEvents MN_Bipolar As ToolStripMenuItem
    Public WithEvents MN_InputImpedance As ToolStripMenuItem
    Public WithEvents MN_Mirror As ToolStripMenuItem
    Public WithEvents MN_AlwaysOff As ToolStripMenuItem
    Public WithEvents MN_AlwaysON As ToolStripMenuItem
    Public WithEvents MN_Hysteresis As ToolStripMenuItem
    Public WithEvents MN_OFF As ToolStripMenuItem
    Public WithEvents MN_ON As ToolStripMenuItem
    Public WithEvents MN_AdvancedOptions As ToolStripMenuItem
    Public WithEvents MN_InputRange As ToolStripMenuItem
    Public WithEvents MN_AdvancedOptions_D5240T As ToolStripMenuItem
    ''' <summary>
    ''' These two items have their own fields, separate from MN_Unipolar and MN_Bipolar.
    ''' </summary>
    Public WithEvents MN_UnipolarD5264S As ToolStripMenuItem
    Public WithEvents MN_BipolarD5264S As ToolStripMenuItem
End Class
