' Partial user control that hosts the channel, monitor and debug tabs for a D5000-family device.
' On load it hides the three debug tabs, then lays out and initialises one or two channels
' according to CommonDll.General.D5000ModelIndex, and clears GlobalVars.SkipAllEvents once setup
' ends. A change in any child panel reaches OnAnyChange, which sets AnyChange and refreshes the
' main form title. OnTickEvents reads input and debug info through GlobalVars.D5072, refreshes the
' heads that match the model and then runs Faults. UserRole enables the editable panels only for
' the Expert role.
Imports CommonDll
Imports CommonDll.General

Partial Public Class Pnl_D5072_Rev3
    Inherits UserControl

    ''' <summary>
    ''' Declared with upper bound 10, so the array has eleven slots, indexes 0 to 10.
    ''' </summary>
    Private PrintFonts(10) As Font
    Private Page As New Collection

    Public WithEvents Tab_Configuration As TabPage

    Public WithEvents Tab_Data_Logger As TabPage
    Public WithEvents Tab_Outputs_Debug As TabPage
    Public WithEvents Tab_Inputs_Debug As TabPage
    Public WithEvents Pnl_Output1 As Pnl_Output
    Public WithEvents Pnl_Output2 As Pnl_Output
    Public WithEvents TabControl2 As TabControl
    Public WithEvents Tab_Outputs As TabPage
    Public WithEvents Tab_Monitor As TabPage
    Public WithEvents BTN_CALLENDAR_VAN_DUSEN As Button
    Public WithEvents BTN_CUSTOM_SENSOR As Button
    Public WithEvents Pnl_CallendarVanDusen As Pnl_CallendarVanDusen
    Public WithEvents Main_Timer As Timer
    Public WithEvents LBL_Note As Label
    Public WithEvents LBL_Output_message As Label
    Public WithEvents Pnl_Monitor As Pnl_Monitor
    Public WithEvents Pnl_Monitor_Debug As Pnl_Monitor_Debug

    ''' <summary>
    ''' Per-head fault lists; these same list objects go to Pnl_Logger.Data_Registration whenever
    ''' registration runs in OnTickEvents.
    ''' </summary>
    Private Head1Faults As New ArrayList
    Private Head2Faults As New ArrayList

    Private Sub Pnl_D5072_Rev3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SkipAllEvents stays True through the layout and panel initialisation and is only cleared
        ' after CustomEvents has run.
        GlobalVars.SkipAllEvents = True

        ' Clearing first means the hidden pages are stored from index 0 in hiding order: Outputs
        ' debug at 0, Inputs debug at 1 and Monitor debug at 2.
        GlobalVars.TabArrD5000.Clear()
        HideTabPageD5000(Tab_Outputs_Debug)
        HideTabPageD5000(Tab_Inputs_Debug)
        HideTabPageD5000(Tab_Monitor_Debug)
        ' While this flag is True, OnTickEvents skips logger registration, so nothing is
        ' registered until other code sets it False.
        CommonDll.General.DataRegCompleted = True

        ' The D5073 shows two channels side by side, while the D5072 and the D5273S centre one
        ' channel and hide the second. Any other model gets no layout change and no channel
        ' initialisation.
        Select Case CommonDll.General.D5000ModelIndex
            Case CommonDll.General.D5000ModelEnum.D5073
                Pnl_Input1.Location = New Point(46, 30)
                Pnl_Input2.Location = New Point(397, 30)

                Pnl_Output1.Location = New Point(27, 26)
                Pnl_Output2.Location = New Point(385, 26)

                Pnl_Alarm2.Location = New Point(216, 19)

                GB_COMMON_PARAMETERS.Location = New Point(46, 305)

                Pnl_Monitor.GB_CUMULATIVE_FAULTS.Location = New Point(74, 364)
                Pnl_Monitor.GB_ALARM_STATUS.Location = New Point(391, 364)

                Pnl_Input2.Visible = True
                Pnl_Output2.Visible = True
                Pnl_Monitor.GB_CH2_MONITOR.Visible = True
                D5072S_init()
                D5072D_init()

            Case CommonDll.General.D5000ModelEnum.D5072, CommonDll.General.ModelTypes.D5273S
                Pnl_Input1.Location = New Point(221, 30)
                Pnl_Output1.Location = New Point(214, 26)
                GB_COMMON_PARAMETERS.Location = New Point(221, 305)
                Pnl_Alarm2.Location = New Point(216, 19)

                Pnl_Input2.Visible = False
                Pnl_Output2.Visible = False
                D5072S_init()
                Pnl_Monitor.GB_CH2_MONITOR.Visible = False

                ' With channel 2 hidden, the fault and alarm groups move to the right column at y
                ' 4 and 93, rather than the y 364 row used for the D5073.
                Pnl_Monitor.GB_CUMULATIVE_FAULTS.Location = New Point(391, 4)
                Pnl_Monitor.GB_ALARM_STATUS.Location = New Point(391, 93)

        End Select

        CustomEvents()
        GlobalVars.SkipAllEvents = False
        Pnl_Custom.delme()
    End Sub
    ''' <summary>
    ''' MainForm is stored only after InitializeComponent; OnAnyChange later uses it to update the
    ''' title.
    ''' </summary>
    Public Sub New(ByVal frm As Form)

        ' This call is required by the Windows Form Designer.
        GlobalVars.SkipAllEvents = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        GlobalVars.MainForm = frm

        GlobalVars.SkipAllEvents = False
    End Sub
    'Normal, Expert, Master, Factory

    Public Sub UserRole(ByVal role As SessionRoleEnum)
        ' Only Expert sets this True, so Normal, Master, Factory and any other role all leave the
        ' panels disabled.
        Dim enable As Boolean = False

        Select Case role
            Case SessionRoleEnum.Normal
                enable = False
            Case SessionRoleEnum.Expert
                enable = True
        End Select

        Pnl_Input1.Enabled = enable
        Pnl_Input2.Enabled = enable
        Pnl_Output1.Enabled = enable
        Pnl_Output2.Enabled = enable
        Pnl_Alarm2.Enabled = enable
        GB_COMMON_PARAMETERS.Enabled = enable
        Refresh()
    End Sub
    Public Function MBus_initializtion() As Boolean
        ' Mirrors the result of MBus_Reset: False when the reset reports failure, otherwise True.
        If GlobalVars.D5072.EepromStore.MBus_Reset() = False Then
            Return False
        End If
        Return True
    End Function

    Private Sub CustomEvents()
        AddHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange
        RemoveHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange

        AddHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange
        RemoveHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange

        AddHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange
        RemoveHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange


        AddHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange
        RemoveHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange


        AddHandler Pnl_Alarm2.OnAnyChange, AddressOf Pnl_Alarm2.Pnl_OnAnyChange
        RemoveHandler Pnl_Alarm2.OnAnyChange, AddressOf Pnl_Alarm2.Pnl_OnAnyChange

        AddHandler Pnl_IntegrationSpeed.OnAnyChange, AddressOf Pnl_IntegrationSpeed.Pnl_OnAnyChange
        RemoveHandler Pnl_IntegrationSpeed.OnAnyChange, AddressOf Pnl_IntegrationSpeed.Pnl_OnAnyChange


    End Sub
    ''' <summary>
    ''' One handler serves the OnAnyChange events of all six panels listed in the Handles clause.
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pnl_Input1.OnAnyChange, _
                                                                                         Pnl_Input2.OnAnyChange, _
                                                                                         Pnl_Output1.OnAnyChange, _
                                                                                         Pnl_Output2.OnAnyChange, _
                                                                                         Pnl_Alarm2.OnAnyChange, _
                                                                                         Pnl_IntegrationSpeed.OnAnyChange
        ' Changes are marked only when Star is set and the control sits in a parent, so a detached
        ' control never flags AnyChange or touches the title.
        If Star Then
            If Not IsNothing(Parent) Then
                AnyChange = True
                GlobalVars.MainForm.UpdateTitle()
            End If
        End If
    End Sub
    Private Sub D5072S_init()
        ' Each panel, including the nested fault panels, gets this control as _Parent before any
        ' Initialization call in this method runs.
        Pnl_Input1._Parent = Me
        Pnl_Output1._Parent = Me
        Pnl_Output1.Pnl_Faults._Parent = Me
        Pnl_Alarm2._Parent = Me
        Pnl_Alarm2.Pnl_Faults._Parent = Me
        Pnl_Logger._Parent = Me

        Pnl_Output1.Initialization()
        Pnl_Input1.Initialization()
        Pnl_Alarm2.Initialization()

        Pnl_Input1._InputId = "Input 1"
        Pnl_Output1._OutputId = "Output1"
        Pnl_Alarm2._AlarmId = "Alarm2"
    End Sub
    Private Sub D5072D_init()
        Pnl_Input2._Parent = Me
        Pnl_Output2._Parent = Me
        Pnl_Output2.Pnl_Faults._Parent = Me

        Pnl_Output2.Initialization()
        Pnl_Input2.Initialization()
        Pnl_Input2._InputId = "Input 2"
        Pnl_Output2._OutputId = "Output2"
    End Sub
    Public Sub HideTabPageD5000(ByVal tabPage As System.Windows.Forms.TabPage)
        'This subroutine removes the specified tab page
        'from the displayed tabs in the interface, so
        'they can be shown again by using UnhideTabPage
        GlobalVars.Tab = tabPage
        ' GlobalVars.Tab ends up holding the most recently hidden page, and the list keeps every
        ' hidden page in order.
        GlobalVars.TabArrD5000.Add(GlobalVars.Tab)
        Me.TabControl1.TabPages.Remove(tabPage)
    End Sub
    ''' <summary>
    ''' ShowTab indexes TabArrD5000 in hiding order, so after Load a value of 2 re-adds the Monitor
    ''' debug tab. A value past the last stored page gets no range check here.
    ''' </summary>
    Public Sub UnHideTabPageD5000(ByVal ShowTab As Integer)
        'This subroutine shows the specified hidden tab page
        'received by parameter
        Me.TabControl1.TabPages.Add(GlobalVars.TabArrD5000(ShowTab))
    End Sub
    Friend Sub OnTickEvents()
        ' Both reads come before the head refresh and Faults in every tick.
        GlobalVars.D5072.InputInfo.Read()
        GlobalVars.D5072.DebugInfo.Read()
        ' Head1 is refreshed on the single-channel D5072 and D5273S, both heads on the D5073. Other
        ' models refresh neither head.
        Select Case D5000ModelIndex
            Case CommonDll.General.D5000ModelEnum.D5072, CommonDll.General.ModelTypes.D5273S
                Head1()
            Case CommonDll.General.D5000ModelEnum.D5073
                Head1()
                Head2()
        End Select
        Faults()
        If DataRegCompleted = False Then
            If DataRegCompleted = False Then
                ' Passes both heads' fault lists together with Head1Value and Head2Value, even on
                ' single-channel models where Head2 is not refreshed.
                Pnl_Logger.Data_Registration(Head1Faults, Head2Faults, Head1Value, Head2Value)
            End If
        End If

        ' MonitorDebug runs only when DebugMode is True, after the fault pass.
        If CommonDll.General.DebugMode = True Then
            MonitorDebug()
        End If
    End Sub
End Class
