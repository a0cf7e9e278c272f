' Drives the configuration screen for one module with four inputs, four outputs and one alarm.
' Child panels hold the editable settings, and the shared D5212Q.ConfigInfo, DebugInfo, CalibInfo
' and InputInfo objects hold register values that move over the serial link or to binary files.
' VarsFromScreen copies the panels into ConfigInfo and VarsToScreen copies them back, so each
' transfer must be paired with the matching step. While D5212Q_Timer runs, each tick polls live
' values into the monitor, chart, debug and logger panels, and editing is locked. A three-page
' printed report is paged by CfgReport, and global flags such as Star, AnyChange, DebugMode and
' TestPhase decide which steps run.
Imports CommonDll
Imports System.Convert
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting


''' <summary>
''' Owns the child panels, the print document and the readings cached on each tick. MainForm has no
''' declared type, so calls such as UpdateTitle, ModuleCheck and ShowWaitingPanel are resolved at
''' run time.
''' </summary>
Public Class Pnl_D5212Q_Rev1

#Region "Global Variables and Constants"

    ''' <summary>
    ''' Main window passed to New. It is declared without a type, so it is Object and each member
    ''' call on it is late-bound; a missing member only shows up as a run-time error.
    ''' </summary>
    Public MainForm
    ''' <summary>
    ''' Flt_evaluation rebuilds this on each tick with five entries in a fixed order: the four input
    ''' fault values, then the alarm virtual state. Pnl_Logger.Data_Registration receives it in that
    ''' order.
    ''' </summary>
    Dim Flt_Array As New ArrayList
    ''' <summary>
    ''' Holds only the tab page most recently passed to HideTab. The list that UnHideTab actually
    ''' indexes is ArrTabs.
    ''' </summary>
    Dim Tab As TabPage
    ''' <summary>
    ''' Tab pages removed by HideTab, kept in removal order. UnHideTab and TabEnum use indices into
    ''' this list, so Load must hide Debug first and Calibration second for Debug = 0 and
    ''' Calibration = 1 to point at the right pages.
    ''' </summary>
    Dim ArrTabs As New ArrayList
    ''' <summary>
    ''' Latest output virtual values. They are copied from Pnl_Monitor's formatted strings and
    ''' converted implicitly to Integer, and they feed the chart and its series seed when an output
    ''' is monitored.
    ''' </summary>
    Dim Out1Value As Integer
    Dim Out2Value As Integer
    Dim Out3Value As Integer
    Dim Out4Value As Integer
    ''' <summary>
    ''' Latest input readings as formatted strings from ToStringFormat(1, 0), used by the monitor,
    ''' chart and logger. The raw register values go separately to the Calib*Value variables.
    ''' </summary>
    Dim In1Value As String
    Dim In2Value As String
    Dim In3Value As String
    Dim In4Value As String

    ''' <summary>
    ''' Report fonts. DocBeginPrint creates them and DocEndPrint disposes them; only indices 0 to 4
    ''' are ever filled.
    ''' </summary>
    Private PrintFonts(10) As Font
    ''' <summary>
    ''' WithEvents makes the Handles clauses on DocBeginPrint, DocPagePrint and DocEndPrint attach
    ''' automatically each time a new PrintDocument is assigned to this field. Printing code must
    ''' therefore assign the document here rather than to a local variable, or no report is drawn.
    ''' </summary>
    Private WithEvents Document As PrintDocument
    ''' <summary>
    ''' Cleared by DocEndPrint at the end of every print or preview job.
    ''' </summary>
    Private Page As New Collection

#End Region

#Region "Main Events"

    ''' <summary>
    ''' Runs once when the control loads. The panels first receive their names and defaults, then
    ''' their _Parent links, then the custom event wiring. After that the Debug and Calibration tabs
    ''' are detached, and they stay hidden until Tab_Visibility restores them.
    ''' </summary>
    Private Sub Pnl_D5254S_Rev1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyClass.Load

        ' This is a shared setting. It turns off the cross-thread check for every control in the
        ' process, not only this one, so touching a control from a non-UI thread raises no
        ' exception anywhere.
        Control.CheckForIllegalCrossThreadCalls = False

        Module_initialization()
        Parent_initialization()
        CustomEvents()

        ''Hide Tabs
        HideTab(Tab_Debug)
        ' Debug is hidden before Calibration, so ArrTabs(0) is the Debug page and ArrTabs(1) the
        ' Calibration page, matching TabEnum.
        HideTab(Tab_Calibration)

        ''Add module to General structure
        AddStru()
        Pnl_Alarm1.delme()
        Pnl_Output1.Delme()

    End Sub

    ''' <summary>
    ''' Sets the _Parent back-reference on fourteen child panels: monitor, logger, the four inputs,
    ''' the four outputs, debug, alarm, chart and calibration. Pnl_Fault_on_bus1 is not among them.
    ''' </summary>
    Private Sub Parent_initialization()
        Pnl_Monitor._Parent = Me
        Pnl_Logger._Parent = Me
        Pnl_Input1._Parent = Me
        Pnl_Input2._Parent = Me
        Pnl_Input3._Parent = Me
        Pnl_Input4._Parent = Me
        Pnl_Output1._Parent = Me
        Pnl_Output2._Parent = Me
        Pnl_Output3._Parent = Me
        Pnl_Output4._Parent = Me
        Pnl_Debug._Parent = Me
        Pnl_Alarm1._Parent = Me
        Pnl_Chart._Parent = Me
        Pnl_Calibration._Parent = Me

        ' The same "Alarm 1" text that Module_initialization passes to Pnl_Alarm1.Initialization.
        Pnl_Alarm1._AlarmId = "Alarm 1"
    End Sub

#End Region

#Region "Initialization"


    ''' <summary>
    ''' Keeps the owning form. Later steps call back into it for title, status text, menu, odometer
    ''' and waiting-panel updates.
    ''' </summary>
    Public Sub New(ByVal frm As Form)
        InitializeComponent()
        MainForm = frm
    End Sub

    ''' <summary>
    ''' Enables the nine editing panels only for Administrator. Guest, and any role not listed in
    ''' the Select, leave _Enabled at its False start value, so an unrecognised role gets read-only
    ''' panels. TimerStop calls this after Pnl_Status(True), so the role narrows what stopping the
    ''' scan has just re-enabled.
    ''' </summary>
    Sub UserRole(ByVal role As SessionRoleEnum)


        Dim _Enabled As Boolean = False

        Select Case role
            Case SessionRoleEnum.Guest
                _Enabled = False
            Case SessionRoleEnum.Administrator
                _Enabled = True
        End Select

        Pnl_Input1.Enabled = _Enabled
        Pnl_Input2.Enabled = _Enabled
        Pnl_Input3.Enabled = _Enabled
        Pnl_Input4.Enabled = _Enabled
        Pnl_Output1.Enabled = _Enabled
        Pnl_Output2.Enabled = _Enabled
        Pnl_Output3.Enabled = _Enabled
        Pnl_Output4.Enabled = _Enabled
        Pnl_Alarm1.Enabled = _Enabled

        ' Repaints the control so the new enabled or disabled look of all panels appears at once.
        Refresh()

    End Sub


    Private Sub CustomEvents()

        AddHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange
        RemoveHandler Pnl_Input1.OnAnyChange, AddressOf Pnl_Input1.Pnl_OnAnyChange

        AddHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange
        RemoveHandler Pnl_Input2.OnAnyChange, AddressOf Pnl_Input2.Pnl_OnAnyChange

        AddHandler Pnl_Input3.OnAnyChange, AddressOf Pnl_Input3.Pnl_OnAnyChange
        RemoveHandler Pnl_Input3.OnAnyChange, AddressOf Pnl_Input3.Pnl_OnAnyChange

        AddHandler Pnl_Input4.OnAnyChange, AddressOf Pnl_Input4.Pnl_OnAnyChange
        RemoveHandler Pnl_Input4.OnAnyChange, AddressOf Pnl_Input4.Pnl_OnAnyChange

        AddHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange
        RemoveHandler Pnl_Output1.OnAnyChange, AddressOf Pnl_Output1.Pnl_OnAnyChange

        AddHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange
        RemoveHandler Pnl_Output2.OnAnyChange, AddressOf Pnl_Output2.Pnl_OnAnyChange

        AddHandler Pnl_Output3.OnAnyChange, AddressOf Pnl_Output3.Pnl_OnAnyChange
        RemoveHandler Pnl_Output3.OnAnyChange, AddressOf Pnl_Output3.Pnl_OnAnyChange

        AddHandler Pnl_Output4.OnAnyChange, AddressOf Pnl_Output4.Pnl_OnAnyChange
        RemoveHandler Pnl_Output4.OnAnyChange, AddressOf Pnl_Output4.Pnl_OnAnyChange

        AddHandler Pnl_Alarm1.OnAnyChange, AddressOf Pnl_Alarm1.Pnl_OnAnyChange
        RemoveHandler Pnl_Alarm1.OnAnyChange, AddressOf Pnl_Alarm1.Pnl_OnAnyChange

        AddHandler Pnl_Chart.MonitoringChange, AddressOf Pnl_Chart.Pnl_OnAnyChange
        RemoveHandler Pnl_Chart.MonitoringChange, AddressOf Pnl_Chart.Pnl_OnAnyChange

    End Sub

    ''' <summary>
    ''' Names each input, output and alarm panel through Initialization, then calls
    ''' D5212Q.Init.VarsInitialization to reset the register objects. _Load does the same work but
    ''' resets the registers first and initialises the outputs before the inputs.
    ''' </summary>
    Public Sub Module_initialization()

        Pnl_Input1.Initialization("Input 1")
        Pnl_Input2.Initialization("Input 2")
        Pnl_Input3.Initialization("Input 3")
        Pnl_Input4.Initialization("Input 4")
        Pnl_Output1.Initialization("Output 1")
        Pnl_Output2.Initialization("Output 2")
        Pnl_Output3.Initialization("Output 3")
        Pnl_Output4.Initialization("Output 4")
        Pnl_Alarm1.Initialization("Alarm 1")

        D5212Q.Init.VarsInitialization()
    End Sub

#End Region

#Region "Print"

    ''' <summary>
    ''' Draws one table row 4 units tall at the given top. It places a vertical divider at x = 100
    ''' from top to top + 4, a rule across the frame at top + 4 from x = 10 to 190, the label at x =
    ''' 20 and the value left-aligned at x = 130. top is ByRef and advances by 4, so consecutive
    ''' calls stack rows: for top = 47 the row spans 47 to 51 and top comes back as 51. The units
    ''' are millimetres because DocPagePrint scales the Graphics first.
    ''' </summary>
    Private Sub TextLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal text As String, ByRef top As Single)
        Dim pen As Pen
        Dim strFormat As New StringFormat
        pen = New Pen(Color.Black, 0.1F)
        strFormat.Alignment = StringAlignment.Near
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top)
        gr.DrawString(text, font, Brushes.Black, 130, top, strFormat)
        ' The pen and format are created for each row and disposed here. The font comes from the
        ' caller and is not disposed, and Brushes.Black is a shared system brush that must not be
        ' disposed.
        strFormat.Dispose()
        pen.Dispose()
        top = top + 4
    End Sub

    ''' <summary>
    ''' Same row layout as TextLinePrint, but the value is a Boolean printed as "Active" or
    ''' "Inactive" and centred on x = 150 instead of left-aligned at x = 130. top advances by 4 in
    ''' the same way.
    ''' </summary>
    Private Sub FlagLinePrint(ByVal gr As Graphics, ByVal font As Font, ByVal label As String, ByVal flag As Boolean, ByRef top As Single)
        Dim pen As Pen
        Dim strFormat As New StringFormat
        pen = New Pen(Color.Black, 0.1F)
        strFormat.Alignment = StringAlignment.Center
        gr.DrawLine(pen, 100, top, 100, top + 4)
        gr.DrawLine(pen, 10, top + 4, 190, top + 4)
        gr.DrawString(label, font, Brushes.Black, 20, top)
        Dim flagText As String
        If flag Then
            flagText = "Active"
        Else
            flagText = "Inactive"
        End If
        gr.DrawString(flagText, font, Brushes.Black, 150, top, strFormat)
        strFormat.Dispose()
        pen.Dispose()
        top = top + 4
    End Sub

    ''' <summary>
    ''' Prints the first page. For inputs 1 to 4 it draws a bold header row, then regular rows for
    ''' out-of-range, both thresholds, the tag and a blank spacer. top is passed ByVal, so the
    ''' advance stays inside this method. Starting at 47, each block with an _OutOfRange of 0 or 1
    ''' takes six rows, or 24 units, so the four blocks end at 143. Setting CfgReport to 1 at the
    ''' end makes the next PrintPage event print the outputs.
    ''' </summary>
    Friend Sub PrintInputsConfig(ByVal gr As Graphics, ByVal font As Font, ByVal top As Single)
        For i As UShort = 1 To 4
            ' GetInputPanel returns Object, so the field reads below are late-bound. They rely on
            ' each input panel exposing _OutOfRange, _LowThr, _HighThr and _ModuleTag.
            Dim pnl As Object = GetInputPanel(i)
            ' The font parameter is replaced by a new bold font for the header, then by a regular
            ' one for the rows. Each font is disposed before the next is made, and the font the
            ' caller passed in is never used or disposed here.
            font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
            TextLinePrint(gr, font, "Input " & i, " ", top)
            font.Dispose()
            font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
            ' Only 0 and 1 produce a row. Any other value prints no out-of-range line, and that
            ' block is one row shorter.
            Select Case pnl._OutOfRange
                Case 0
                    TextLinePrint(gr, font, "Out of range", "Inactive", top)
                Case 1
                    TextLinePrint(gr, font, "Out of range", "Active", top)
            End Select
            TextLinePrint(gr, font, "Low  threshold", pnl._LowThr, top)
            TextLinePrint(gr, font, "High threshold", pnl._HighThr, top)
            TextLinePrint(gr, font, "Tag", pnl._ModuleTag, top)
            TextLinePrint(gr, font, "", " ", top)
            font.Dispose()
        Next
        CfgReport = 1
    End Sub

    ''' <summary>
    ''' Prints the second page, one block per output. Each block has a bold header, then Type, the
    ''' seven µA values, a "Fault:" caption, the out-of-range row, the input selector and the
    ''' operation type. When the operation is not None a second selector row is added, so a block is
    ''' 13 rows or 14 when every Select matches. Unlike PrintInputsConfig, top is ByRef here. The
    ''' method ends by setting CfgReport to 2, so the next page prints the alarm.
    ''' </summary>
    Friend Sub PrintOutputsConfig(ByVal gr As Graphics, ByVal font As Font, ByRef top As Single)
        For i As UShort = 1 To 4
            Dim pnl As Object = GetOutputPanel(i)
            font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
            TextLinePrint(gr, font, "Output " & i, " ", top)
            font.Dispose()
            font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
            Dim label As String
            ' Only _OutputType values 0, 1 and 2 have a label. Any other value prints no Type row.
            Select Case pnl._OutputType
                Case 0
                    TextLinePrint(gr, font, "Type", "4-20 mA Source", top)
                Case 1
                    TextLinePrint(gr, font, "Type", "0-20 mA Source", top)
                Case 2
                    TextLinePrint(gr, font, "Type", "Custom  Source", top)
            End Select
            TextLinePrint(gr, font, "Downscale [µA]", pnl._OutputDownScale, top)
            TextLinePrint(gr, font, "Upscale [µA]", pnl._OutputUpScale, top)
            TextLinePrint(gr, font, "Under range [µA]", pnl._OutputUnderRange, top)
            TextLinePrint(gr, font, "Over range [µA]", pnl._OutputOverRange, top)
            TextLinePrint(gr, font, "Input downscale [µA]", pnl._InputDownScale, top)
            TextLinePrint(gr, font, "Input upscale [µA]", pnl._InputUpScale, top)
            TextLinePrint(gr, font, "Fault  output value [µA]", pnl._OutputFaultValue, top)
            TextLinePrint(gr, font, "Fault: ", "", top)
            Select Case pnl._OutputFault
                Case 0
                    TextLinePrint(gr, font, "Out of range", "Inactive", top)
                Case 1
                    TextLinePrint(gr, font, "Out of range", "Active", top)
            End Select
            ' The first selector is labelled "Input selector" when the output uses no operation.
            ' It becomes "Input A selector" when two inputs are combined, which is the only case
            ' in which the B row below is printed.
            label = "Input selector"
            If Not pnl._Operation_Type = Pnl_Output.Operations.None Then label = "Input A selector"
            Select Case pnl._Input_A_Selector
                Case Pnl_Output.InSelector.Input1
                    TextLinePrint(gr, font, label, "Input 1", top)
                Case Pnl_Output.InSelector.Input2
                    TextLinePrint(gr, font, label, "Input 2", top)
                Case Pnl_Output.InSelector.Input3
                    TextLinePrint(gr, font, label, "Input 3", top)
                Case Pnl_Output.InSelector.Input4
                    TextLinePrint(gr, font, label, "Input 4", top)
            End Select
            Select Case pnl._Operation_Type
                Case Pnl_Output.Operations.None
                    TextLinePrint(gr, font, "Operation type", "None", top)
                Case Pnl_Output.Operations.Sum
                    TextLinePrint(gr, font, "Operation type", "Sum", top)
                Case Pnl_Output.Operations.Subtraction
                    TextLinePrint(gr, font, "Operation type", "Subtraction", top)
                Case Pnl_Output.Operations.Maximum
                    TextLinePrint(gr, font, "Operation type", "Maximum", top)
                Case Pnl_Output.Operations.Minimum
                    TextLinePrint(gr, font, "Operation type", "Minimum", top)
            End Select
            ' A second input is only used by Sum, Subtraction, Maximum or Minimum, so the B
            ' selector row is skipped for None.
            If Not pnl._Operation_Type = Pnl_Output.Operations.None Then
                label = "Input B selector"
                Select Case pnl._Input_B_Selector
                    Case Pnl_Output.InSelector.Input1
                        TextLinePrint(gr, font, label, "Input 1", top)
                    Case Pnl_Output.InSelector.Input2
                        TextLinePrint(gr, font, label, "Input 2", top)
                    Case Pnl_Output.InSelector.Input3
                        TextLinePrint(gr, font, label, "Input 3", top)
                    Case Pnl_Output.InSelector.Input4
                        TextLinePrint(gr, font, label, "Input 4", top)
                End Select
            End If
            font.Dispose()
        Next
        CfgReport = 2
    End Sub

    ''' <summary>
    ''' Prints the third page for the single alarm. It draws two bold header rows, the title and a
    ''' blank, then type, lock, selectors and operation, contact position, thresholds and
    ''' hysteresis, delays in seconds, and the fault settings. It leaves CfgReport at 2, which
    ''' DocPagePrint reads as the last page.
    ''' </summary>
    Friend Sub PrintAlarmConfig(ByVal gr As Graphics, ByVal font As Font, ByRef top As Single)
        font = New Font("Arial", 0.9652F, FontStyle.Bold, GraphicsUnit.Millimeter)
        TextLinePrint(gr, font, "Alarm A", "", top)
        TextLinePrint(gr, font, "", "", top)
        font.Dispose()
        font = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        ' Each enum value gets its own printed text. A value outside the listed cases prints no
        ' row, and the same holds for every Select below.
        Select Case Pnl_Alarm1._AlarmType
            Case Pnl_Alarm.AlarmType.None
                TextLinePrint(gr, font, "Type", "None", top)
            Case Pnl_Alarm.AlarmType.Low
                TextLinePrint(gr, font, "Type", "Low", top)
            Case Pnl_Alarm.AlarmType.High
                TextLinePrint(gr, font, "Type", "High", top)
            Case Pnl_Alarm.AlarmType.Window
                TextLinePrint(gr, font, "Type", "Window", top)
            Case Pnl_Alarm.AlarmType.FaultRepeater
                TextLinePrint(gr, font, "Type", "Fault repeater", top)
        End Select
        Select Case Pnl_Alarm1._AlarmLock
            Case Pnl_Alarm.AlarmLock.Active
                TextLinePrint(gr, font, "Alarm lock", "Active", top)
            Case Pnl_Alarm.AlarmLock.Inactive
                TextLinePrint(gr, font, "Alarm lock", "Inactive", top)
        End Select
        Dim label As String = "Input selector"
        ' Same A/B labelling rule as for the outputs: the B selector row appears only when an
        ' operation other than None is set.
        If Pnl_Alarm1._Operation_Type <> Pnl_Alarm.Operations.None Then label = "Input A selector"
        Select Case Pnl_Alarm1._Alr_IN_A_Selector
            Case Pnl_Alarm.InputSelector.Input_1
                TextLinePrint(gr, font, label, "Input 1", top)
            Case Pnl_Alarm.InputSelector.Input_2
                TextLinePrint(gr, font, label, "Input 2", top)
            Case Pnl_Alarm.InputSelector.Input_3
                TextLinePrint(gr, font, label, "Input 3", top)
            Case Pnl_Alarm.InputSelector.Input_4
                TextLinePrint(gr, font, label, "Input 4", top)
        End Select
        Select Case Pnl_Alarm1._Operation_Type
            Case Pnl_Alarm.Operations.None
                TextLinePrint(gr, font, "Operation type", "None", top)
            Case Pnl_Alarm.Operations.Sum
                TextLinePrint(gr, font, "Operation type", "Sum", top)
            Case Pnl_Alarm.Operations.Subtraction
                TextLinePrint(gr, font, "Operation type", "Subtraction", top)
            Case Pnl_Alarm.Operations.Maximum
                TextLinePrint(gr, font, "Operation type", "Maximum", top)
            Case Pnl_Alarm.Operations.Minimum
                TextLinePrint(gr, font, "Operation type", "Minimum", top)
        End Select
        If Pnl_Alarm1._Operation_Type <> Pnl_Alarm.Operations.None Then
            label = "Input B selector"
            Select Case Pnl_Alarm1._Alr_IN_B_Selector
                Case Pnl_Alarm.InputSelector.Input_1
                    TextLinePrint(gr, font, label, "Input 1", top)
                Case Pnl_Alarm.InputSelector.Input_2
                    TextLinePrint(gr, font, label, "Input 2", top)
                Case Pnl_Alarm.InputSelector.Input_3
                    TextLinePrint(gr, font, label, "Input 3", top)
                Case Pnl_Alarm.InputSelector.Input_4
                    TextLinePrint(gr, font, label, "Input 4", top)
            End Select
        End If
        Select Case Pnl_Alarm1._AlarmContactPosition
            Case Pnl_Alarm.AlarmContact.Open
                TextLinePrint(gr, font, "Contact position in case of alarm", "Open", top)
            Case Pnl_Alarm.AlarmContact.Closed
                TextLinePrint(gr, font, "Contact position in case of alarm", "Closed", top)
        End Select
        ' _UnitOfMeasure is appended to the threshold and hysteresis labels, so the printed unit
        ' follows whatever the alarm panel reports at print time.
        TextLinePrint(gr, font, "Low set " & Pnl_Alarm1._UnitOfMeasure, Pnl_Alarm1._LowThr, top)
        TextLinePrint(gr, font, "Low hysteresis" & Pnl_Alarm1._UnitOfMeasure, Pnl_Alarm1._LowHyst, top)
        TextLinePrint(gr, font, "High set" & Pnl_Alarm1._UnitOfMeasure, Pnl_Alarm1._HighThr, top)
        TextLinePrint(gr, font, "High hysteresis" & Pnl_Alarm1._UnitOfMeasure, Pnl_Alarm1._HighHyst, top)
        TextLinePrint(gr, font, "On delay [s]", Pnl_Alarm1._DelayOn, top)
        TextLinePrint(gr, font, "Off delay [s]", Pnl_Alarm1._DelayOff, top)
        TextLinePrint(gr, font, "Faults: ", "", top)
        Select Case Pnl_Alarm1._AlarmFaultMask
            Case Pnl_Alarm.AlarmMask.Inactive
                TextLinePrint(gr, font, "Out of range", "Inactive", top)
            Case Pnl_Alarm.AlarmMask.Active
                TextLinePrint(gr, font, "Out of range", "Active", top)
        End Select
        Select Case Pnl_Alarm1._AlarmFault
            Case Pnl_Alarm.AlarmFault.Ignore
                TextLinePrint(gr, font, "In case of fault", "Ignore", top)
            Case Pnl_Alarm.AlarmFault.LockStatus
                TextLinePrint(gr, font, "In case of fault", "Lock status", top)
            Case Pnl_Alarm.AlarmFault.GoOn
                TextLinePrint(gr, font, "In case of fault", "Go on", top)
            Case Pnl_Alarm.AlarmFault.GoOff
                TextLinePrint(gr, font, "In case of fault", "Go off", top)
        End Select
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Maps ids 1 to 4 onto the input panels so the print loop can index them. Any other id returns
    ''' Nothing, and the late-bound reads in PrintInputsConfig would then throw, so callers must
    ''' stay within 1 to 4.
    ''' </summary>
    Private Function GetInputPanel(ByVal Id As UShort) As Object
        Select Case Id
            Case 1
                Return Pnl_Input1
            Case 2
                Return Pnl_Input2
            Case 3
                Return Pnl_Input3
            Case 4
                Return Pnl_Input4
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Same mapping for the output panels: ids 1 to 4 return a panel and any other id returns
    ''' Nothing.
    ''' </summary>
    Private Function GetOutputPanel(ByVal Id As UShort) As Object
        Select Case Id
            Case 1
                Return Pnl_Output1
            Case 2
                Return Pnl_Output2
            Case 3
                Return Pnl_Output3
            Case 4
                Return Pnl_Output4
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Runs once at the start of each print or preview job. It builds the five report fonts and
    ''' resets CfgReport to 0, so the first page of every job is the inputs page, wherever the
    ''' previous job stopped.
    ''' </summary>
    Private Sub DocBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Document.BeginPrint
        Dim doc As PrintDocument = CType(sender, PrintDocument)
        PrintFonts(0) = New Font("Arial", 2.032F, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(1) = New Font("Arial", 1.27F, FontStyle.Bold, GraphicsUnit.Millimeter)
        PrintFonts(2) = New Font("Arial", 1.016F, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(3) = New Font("Arial", 0.889F, FontStyle.Regular, GraphicsUnit.Millimeter)
        PrintFonts(4) = New Font("Arial", 0.635F, FontStyle.Regular, GraphicsUnit.Millimeter)
        CfgReport = 0
    End Sub

    ''' <summary>
    ''' Draws one page per call. The shared header is drawn every time: logo, frame, title, model,
    ''' serial placeholder and date. CfgReport then picks the section: 0 prints inputs, 1 outputs
    ''' and 2 the alarm. HasMorePages is True after the first two sections and False after the
    ''' alarm, so a normal job has three pages. For example, on the second call CfgReport is 1, the
    ''' footer reads "Page 2 of 3", the outputs print and CfgReport becomes 2.
    ''' </summary>
    Private Sub DocPagePrint(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Document.PrintPage
        Dim pen As Pen
        Dim strFormat As New StringFormat
        Dim dateText As String
        Dim model As String = ""
        Dim pages As Integer = 0
        ' BarrierModel supplies the model text. The page count is fixed at 3 to match the three
        ' section methods.
        model = "Model: " & BarrierModel
        pages = 3
        ' The date is the year, the month name from GetMonthName and a two-digit day, so day 5
        ' prints as 05.
        dateText = Now.Year & " " & GetMonthName(Now.Month) & " " & Format(Now.Day, "00")
        ' Printer graphics start in hundredths of an inch. Scaling by 3.937008, which is 100 /
        ' 25.4, makes one drawing unit one millimetre, and every coordinate in the print methods
        ' assumes this. The frame below therefore spans 10 to 190 mm across and 10 to 275 mm down.
        e.Graphics.ScaleTransform(3.937008F, 3.937008F)
        pen = New Pen(Color.Black, 0.1F)
        strFormat.Alignment = StringAlignment.Center
        ' The Using block disposes the logo bitmap as soon as it has been drawn.
        Using logo As Bitmap = My.Resources.FENDALIO_RGB_01
            e.Graphics.DrawImage(logo, 15, 15, 68, 16)
        End Using
        e.Graphics.DrawRectangle(pen, 10, 10, 180, 265)
        e.Graphics.DrawLine(pen, 10, 35, 190, 35)
        e.Graphics.DrawLine(pen, 10, 47, 190, 47)
        e.Graphics.DrawString("Configuration Report", PrintFonts(0), Brushes.Black, 90, 20)
        e.Graphics.DrawString(model, PrintFonts(1), Brushes.Black, 20, 38)
        e.Graphics.DrawString("Serial: ................", PrintFonts(1), Brushes.Black, 80, 38)
        e.Graphics.DrawString("Date: " & dateText, PrintFonts(3), Brushes.Black, 150, 40)
        ' pages - 1 is 2, so the notes box, the two signature boxes and the contact block are
        ' drawn only on the alarm page, which is the last one.
        If CfgReport = pages - 1 Then
            e.Graphics.DrawLine(pen, 10, 220, 190, 220)
            e.Graphics.DrawLine(pen, 10, 245, 190, 245)
            e.Graphics.DrawLine(pen, 10, 255, 190, 255)
            e.Graphics.DrawLine(pen, 100, 245, 100, 275)
            e.Graphics.DrawString("Notes:", PrintFonts(3), Brushes.Black, 13, 221)
            e.Graphics.DrawString("Configured by:", PrintFonts(3), Brushes.Black, 13, 248)
            e.Graphics.DrawString("Configured for", PrintFonts(3), Brushes.Black, 103, 248)
            ' strFormat centres the contact text inside a 90 by 35 rectangle at x = 102.5, y =
            ' 265, using the smallest report font.
            e.Graphics.DrawString("Sample Devices Ltd" & vbCrLf & "1 Example Street - 00000 Example Town" & vbCrLf & "phone +00 000 0000000 - fax +00 000 0000001 - web: www.sample-devices.example", PrintFonts(4), Brushes.Black, New RectangleF(102.5F, 265, 90, 35), strFormat)
        End If
        ' Uses CfgReport before the section call below changes it, so the first page reads "Page 1
        ' of 3".
        e.Graphics.DrawString("Page " & (CfgReport + 1) & " of " & pages, PrintFonts(3), Brushes.Black, 90, 278)
        If CfgReport = 0 Then
            ' 47 is the y of the second header rule, so each section starts directly under the
            ' header.
            PrintInputsConfig(e.Graphics, PrintFonts(3), 47)
            e.HasMorePages = True
        ElseIf CfgReport = 1 Then
            PrintOutputsConfig(e.Graphics, PrintFonts(3), 47)
            e.HasMorePages = True
        ElseIf CfgReport = 2 Then
            PrintAlarmConfig(e.Graphics, PrintFonts(3), 47)
            e.HasMorePages = False
        End If
        strFormat.Dispose()
        pen.Dispose()
    End Sub

    ''' <summary>
    ''' Disposes the fonts built in DocBeginPrint. Indices 0 to 4 are disposed unconditionally, so
    ''' this relies on DocBeginPrint having run for the same job.
    ''' </summary>
    Private Sub DocEndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Document.EndPrint
        Page.Clear()
        PrintFonts(0).Dispose()
        PrintFonts(1).Dispose()
        PrintFonts(2).Dispose()
        PrintFonts(3).Dispose()
        PrintFonts(4).Dispose()
    End Sub

    ''' <summary>
    ''' Shows the print dialog and, on OK, prints with a fresh PrintDocument. Assigning it to the
    ''' WithEvents field is what wires the three print handlers, and the document is disposed as
    ''' soon as Print returns.
    ''' </summary>
    Public Sub DocPrint()
        ' Page ranges can be chosen, but current page, print to file and selection are not
        ' offered.
        Dim dlg As New PrintDialog
        dlg.AllowSomePages = True
        dlg.AllowCurrentPage = False
        dlg.AllowPrintToFile = False
        dlg.AllowSelection = False
        dlg.ShowNetwork = True
        If dlg.ShowDialog() = DialogResult.OK Then
            Document = New PrintDocument
            Document.PrinterSettings = dlg.PrinterSettings
            ' A ToPage of 0 is replaced with Integer.MaxValue, so the upper page bound is
            ' effectively unlimited.
            If Document.PrinterSettings.ToPage = 0 Then Document.PrinterSettings.ToPage = Integer.MaxValue
            Document.Print()
            Document.Dispose()
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a print preview 20 pixels smaller than the parent form in each direction and aligned
    ''' to its left edge. The preview runs the same BeginPrint, PrintPage and EndPrint handlers to
    ''' render the pages. The document is disposed once the dialog closes.
    ''' </summary>
    Public Sub DocPreview(ByVal parent As Form)
        Dim dlg As New PrintPreviewDialog
        Document = New PrintDocument
        dlg.Document = Document
        dlg.Width = parent.Width - 20
        dlg.Height = parent.Height - 20
        dlg.FormBorderStyle = FormBorderStyle.FixedDialog
        dlg.Left = parent.Left
        dlg.ShowDialog()
        dlg.Dispose()
        Document.Dispose()
    End Sub

#End Region

#Region "Serial and file"

    ''' <summary>
    ''' Reads the ModbusInfo settings first and the configuration registers only if that succeeds.
    ''' It returns a boxed Boolean that is False at the first failure.
    ''' </summary>
    Public Function ConfigReadFromSerial() As Object
        If Not ModbusInfo.ReadSerial() Then Return False
        If Not ReadFromSerial() Then Return False
        Return True
    End Function

    Public Function ConfigWriteToSerial() As Object
        If Not WriteToSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Sends only the ModbusInfo settings, separately from the configuration registers.
    ''' </summary>
    Public Function ModBusWriteToSerial() As Object
        If Not ModbusInfo.WriteSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' This wrapper and the calibration and debug ones below only turn the Boolean of the routine
    ''' they call into an Object return. A late-bound caller gets True or False.
    ''' </summary>
    Public Function CalibReadFromSerial() As Object
        If Not ReadFromSerialCalibration() Then Return False
        Return True
    End Function

    Public Function CalibWriteToSerial() As Object
        If Not WriteToSerialCalibration() Then Return False
        Return True
    End Function

    Public Function DebugWriteToSerial() As Object
        If Not WriteToSerialDebug() Then Return False
        Return True
    End Function

    Public Function DebugReadFromSerial() As Object
        If Not ReadFromSerialDebug() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Saves ConfigInfo to a binary stream, but only after every panel passes Check. Each register
    ''' writes itself in turn and the file stores no field names, so this order must stay identical
    ''' to ReadFromFile; adding, removing or moving one item breaks files in both directions.
    ''' VarsFromScreen is not called here, so ConfigInfo must already hold the screen values. On
    ''' success the writer is closed, so the caller must not use bw afterwards.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As System.IO.BinaryWriter) As Boolean
        If Not Check() Then Return False
        Try
            D5212Q.ConfigInfo.CONFIGURATOR.WriteToFile(bw)
            D5212Q.ConfigInfo.IN1_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.IN1_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.IN1_FLT_SWITCH.WriteToFile(bw)
            D5212Q.ConfigInfo.IN1_RANGE_LOW.WriteToFile(bw)
            D5212Q.ConfigInfo.IN1_RANGE_HIGH.WriteToFile(bw)
            D5212Q.ConfigInfo.IN2_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.IN2_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.IN2_FLT_SWITCH.WriteToFile(bw)
            D5212Q.ConfigInfo.IN2_RANGE_LOW.WriteToFile(bw)
            D5212Q.ConfigInfo.IN2_RANGE_HIGH.WriteToFile(bw)
            D5212Q.ConfigInfo.IN3_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.IN3_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.IN3_FLT_SWITCH.WriteToFile(bw)
            D5212Q.ConfigInfo.IN3_RANGE_LOW.WriteToFile(bw)
            D5212Q.ConfigInfo.IN3_RANGE_HIGH.WriteToFile(bw)
            D5212Q.ConfigInfo.IN4_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.IN4_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.IN4_FLT_SWITCH.WriteToFile(bw)
            D5212Q.ConfigInfo.IN4_RANGE_LOW.WriteToFile(bw)
            D5212Q.ConfigInfo.IN4_RANGE_HIGH.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_UNDER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_OVER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_FLT.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_FLT_MSK.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_SOURCE.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_IN_MUX_A.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_IN_MUX_B.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT1_OP.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_UNDER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_OVER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_FLT.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_FLT_MSK.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_SOURCE.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_IN_MUX_A.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_IN_MUX_B.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT2_OP.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_UNDER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_OVER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_FLT.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_FLT_MSK.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_SOURCE.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_IN_MUX_A.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_IN_MUX_B.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT3_OP.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_DOWN.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_UP.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_UNDER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_OVER.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_FLT.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_FLT_MSK.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_SOURCE.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_IN_MUX_A.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_IN_MUX_B.WriteToFile(bw)
            D5212Q.ConfigInfo.OUT4_OP.WriteToFile(bw)
            D5212Q.ConfigInfo.FLT_BUS_CFG.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_CFG.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_ACK_CFG.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_LOCK.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_FLT_CFG.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_FLT_MSK.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_CONTACT.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_DELAY_ON.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_DELAY_OFF.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_THR_LOW.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_THR_LOW_HYST.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_THR_HIGH.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_THR_HIGH_HYST.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_IN_MUX_A.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_IN_MUX_B.WriteToFile(bw)
            D5212Q.ConfigInfo.ALR1_OP.WriteToFile(bw)
            D5212Q.ConfigInfo.TAG1.WriteToFile(bw)
            D5212Q.ConfigInfo.TAG2.WriteToFile(bw)
            D5212Q.ConfigInfo.TAG3.WriteToFile(bw)
            D5212Q.ConfigInfo.TAG4.WriteToFile(bw)
        Catch ex As Exception
            ' Any exception from a register write ends the save with this message. The bytes
            ' written before the failing register remain in the stream.
            MsgBox("Error. Please check all inserted value and retry", MsgBoxStyle.OkOnly)
            Return False
        End Try
        MsgBox("File created successful", MsgBoxStyle.Information, "Sample Devices " & BarrierModel)
        bw.Close()
        Return True
    End Function

    ''' <summary>
    ''' Sends every configuration register in file order and stops at the first register whose write
    ''' fails. Nothing is rolled back, so registers sent before the failure keep their new values on
    ''' the module and a failed write can leave it partly updated.
    ''' </summary>
    Public Function WriteToSerial() As Boolean
        If Not D5212Q.ConfigInfo.CONFIGURATOR.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_FLT_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_RANGE_LOW.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_RANGE_HIGH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_FLT_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_RANGE_LOW.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_RANGE_HIGH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_FLT_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_RANGE_LOW.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_RANGE_HIGH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_FLT_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_RANGE_LOW.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_RANGE_HIGH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_UNDER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_OVER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_FLT.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_FLT_MSK.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_SOURCE.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_IN_MUX_A.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_IN_MUX_B.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_OP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_UNDER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_OVER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_FLT.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_FLT_MSK.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_SOURCE.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_IN_MUX_A.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_IN_MUX_B.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_OP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_UNDER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_OVER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_FLT.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_FLT_MSK.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_SOURCE.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_IN_MUX_A.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_IN_MUX_B.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_OP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_DOWN.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_UP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_UNDER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_OVER.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_FLT.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_FLT_MSK.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_SOURCE.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_IN_MUX_A.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_IN_MUX_B.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_OP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.FLT_BUS_CFG.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_CFG.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_ACK_CFG.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_LOCK.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_FLT_CFG.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_FLT_MSK.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_CONTACT.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_DELAY_ON.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_DELAY_OFF.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_LOW.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_LOW_HYST.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_HIGH.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_HIGH_HYST.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_IN_MUX_A.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_IN_MUX_B.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_OP.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG1.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG2.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG3.WriteToSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG4.WriteToSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Loads ConfigInfo from a stream written by WriteToFile, in exactly the same order. No Check,
    ''' message or screen update happens here; ReadFromFile() without arguments performs the
    ''' VarsToScreen step. Any exception, such as reading past the end of a short file, returns
    ''' False. Registers read before that point keep their new values.
    ''' </summary>
    Public Function ReadFromFile(ByVal br As System.IO.BinaryReader) As Boolean
        Try
            D5212Q.ConfigInfo.CONFIGURATOR.ReadFromFile(br)
            D5212Q.ConfigInfo.IN1_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.IN1_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.IN1_FLT_SWITCH.ReadFromFile(br)
            D5212Q.ConfigInfo.IN1_RANGE_LOW.ReadFromFile(br)
            D5212Q.ConfigInfo.IN1_RANGE_HIGH.ReadFromFile(br)
            D5212Q.ConfigInfo.IN2_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.IN2_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.IN2_FLT_SWITCH.ReadFromFile(br)
            D5212Q.ConfigInfo.IN2_RANGE_LOW.ReadFromFile(br)
            D5212Q.ConfigInfo.IN2_RANGE_HIGH.ReadFromFile(br)
            D5212Q.ConfigInfo.IN3_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.IN3_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.IN3_FLT_SWITCH.ReadFromFile(br)
            D5212Q.ConfigInfo.IN3_RANGE_LOW.ReadFromFile(br)
            D5212Q.ConfigInfo.IN3_RANGE_HIGH.ReadFromFile(br)
            D5212Q.ConfigInfo.IN4_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.IN4_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.IN4_FLT_SWITCH.ReadFromFile(br)
            D5212Q.ConfigInfo.IN4_RANGE_LOW.ReadFromFile(br)
            D5212Q.ConfigInfo.IN4_RANGE_HIGH.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_UNDER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_OVER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_FLT.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_FLT_MSK.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_SOURCE.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_IN_MUX_A.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_IN_MUX_B.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT1_OP.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_UNDER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_OVER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_FLT.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_FLT_MSK.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_SOURCE.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_IN_MUX_A.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_IN_MUX_B.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT2_OP.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_UNDER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_OVER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_FLT.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_FLT_MSK.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_SOURCE.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_IN_MUX_A.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_IN_MUX_B.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT3_OP.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_DOWN.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_UP.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_UNDER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_OVER.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_FLT.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_FLT_MSK.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_SOURCE.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_IN_MUX_A.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_IN_MUX_B.ReadFromFile(br)
            D5212Q.ConfigInfo.OUT4_OP.ReadFromFile(br)
            D5212Q.ConfigInfo.FLT_BUS_CFG.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_CFG.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_ACK_CFG.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_LOCK.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_FLT_CFG.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_FLT_MSK.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_CONTACT.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_DELAY_ON.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_DELAY_OFF.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_THR_LOW.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_THR_LOW_HYST.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_THR_HIGH.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_THR_HIGH_HYST.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_IN_MUX_A.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_IN_MUX_B.ReadFromFile(br)
            D5212Q.ConfigInfo.ALR1_OP.ReadFromFile(br)
            D5212Q.ConfigInfo.TAG1.ReadFromFile(br)
            D5212Q.ConfigInfo.TAG2.ReadFromFile(br)
            D5212Q.ConfigInfo.TAG3.ReadFromFile(br)
            D5212Q.ConfigInfo.TAG4.ReadFromFile(br)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reads every configuration register in file order and stops at the first failure. Registers
    ''' already read keep their new values while the rest keep their old ones. ReadFromModule
    ''' reaches this method through ConfigReadFromSerial.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean
        If Not D5212Q.ConfigInfo.CONFIGURATOR.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_FLT_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_RANGE_LOW.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN1_RANGE_HIGH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_FLT_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_RANGE_LOW.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN2_RANGE_HIGH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_FLT_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_RANGE_LOW.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN3_RANGE_HIGH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_FLT_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_RANGE_LOW.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.IN4_RANGE_HIGH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_UNDER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_OVER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_FLT.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_SOURCE.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_IN_MUX_A.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_IN_MUX_B.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT1_OP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_UNDER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_OVER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_FLT.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_SOURCE.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_IN_MUX_A.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_IN_MUX_B.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT2_OP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_UNDER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_OVER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_FLT.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_SOURCE.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_IN_MUX_A.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_IN_MUX_B.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT3_OP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_DOWN.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_UP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_UNDER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_OVER.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_FLT.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_SOURCE.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_IN_MUX_A.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_IN_MUX_B.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.OUT4_OP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.FLT_BUS_CFG.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_CFG.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_ACK_CFG.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_LOCK.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_FLT_CFG.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_FLT_MSK.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_CONTACT.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_DELAY_ON.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_DELAY_OFF.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_LOW.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_LOW_HYST.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_HIGH.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_THR_HIGH_HYST.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_IN_MUX_A.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_IN_MUX_B.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.ALR1_OP.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG1.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG2.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG3.ReadFromSerial() Then Return False
        If Not D5212Q.ConfigInfo.TAG4.ReadFromSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Reads the debug registers in a fixed order and stops at the first failure. The order is the
    ''' debug switch, the two error counters, each input's force switch and forced value, each
    ''' output's force switch, forced value and virtual value, and finally the alarm's switch,
    ''' forced state and virtual state.
    ''' </summary>
    Public Function ReadFromSerialDebug() As Boolean
        If Not D5212Q.DebugInfo.DBG_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.MOD_ERROR_COUNT.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.HEAD_ERROR_COUNT.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN1_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN1_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN2_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN2_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN3_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN3_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN4_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.IN4_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT1_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT1_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT1_VIRTUAL_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT2_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT2_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT2_VIRTUAL_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT3_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT3_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT3_VIRTUAL_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT4_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT4_FORCED_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT4_VIRTUAL_VALUE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.ALR1_FORCE_SWITCH.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.ALR1_FORCED_STATE.ReadFromSerial() Then Return False
        If Not D5212Q.DebugInfo.ALR1_VIRTUAL_STATE.ReadFromSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Writes the same debug registers in the same order as ReadFromSerialDebug, including both
    ''' error counters, and stops at the first failed write.
    ''' </summary>
    Public Function WriteToSerialDebug() As Boolean
        If Not D5212Q.DebugInfo.DBG_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.MOD_ERROR_COUNT.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.HEAD_ERROR_COUNT.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN1_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN1_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN2_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN2_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN3_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN3_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN4_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.IN4_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT1_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT1_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT1_VIRTUAL_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT2_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT2_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT2_VIRTUAL_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT3_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT3_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT3_VIRTUAL_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT4_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT4_FORCED_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.OUT4_VIRTUAL_VALUE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.ALR1_FORCE_SWITCH.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.ALR1_FORCED_STATE.WriteToSerial() Then Return False
        If Not D5212Q.DebugInfo.ALR1_VIRTUAL_STATE.WriteToSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Reads the FIRST_MEAS, FIRST_EXP, SECOND_MEAS and SECOND_EXP registers for inputs 1 to 4 and
    ''' then outputs 1 to 4, stopping at the first failure.
    ''' </summary>
    Public Function ReadFromSerialCalibration() As Boolean
        If Not D5212Q.CalibInfo.IN1_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN1_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN1_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN1_SECOND_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_SECOND_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_SECOND_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_SECOND_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_SECOND_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_SECOND_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_SECOND_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_FIRST_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_FIRST_EXP.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_SECOND_MEAS.ReadFromSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_SECOND_EXP.ReadFromSerial() Then Return False
        Return True
    End Function

    Public Function WriteToSerialCalibration() As Boolean
        ' Pnl_Calibration.CalibRefresh runs before the first CalibInfo write, so anything it
        ' updates is in place before sending starts.
        Me.Pnl_Calibration.CalibRefresh()
        If Not D5212Q.CalibInfo.IN1_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN1_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN1_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN1_SECOND_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN2_SECOND_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN3_SECOND_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.IN4_SECOND_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT1_SECOND_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT2_SECOND_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT3_SECOND_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_FIRST_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_FIRST_EXP.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_SECOND_MEAS.WriteToSerial() Then Return False
        If Not D5212Q.CalibInfo.OUT4_SECOND_EXP.WriteToSerial() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Loads the module's current configuration into the screen. Star is cleared first and stays
    ''' False on both paths, so OnAnyChange ignores any notifications raised while VarsToScreen
    ''' fills the panels. Clearing the file name and updating the title also detaches the screen
    ''' from any open file. On success ReadModule is set True; on failure an error is shown and the
    ''' panels keep their old values.
    ''' </summary>
    Public Function ReadFromModule() As Boolean
        Star = False
        ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not ConfigReadFromSerial() Then
            MsgError("Communication Error")
            Return False
        Else
            VarsToScreen()
            ReadModule = True
            Return True
        End If
    End Function

    ''' <summary>
    ''' Validates every panel, copies the panels into ConfigInfo with VarsFromScreen, then sends all
    ''' registers. VarsFromScreen must come before the serial write, or the values already in
    ''' ConfigInfo would be sent. In DebugMode, VarsFromScreen also sends calibration, so that
    ''' reaches the module before the configuration does. A failed Check returns before Star or the
    ''' title is touched.
    ''' </summary>
    Public Function WriteToModule() As Boolean
        If Not Check() Then Return False
        Star = False
        ModuleFileName = ""
        MainForm.UpdateTitle()
        VarsFromScreen()
        If Not ConfigWriteToSerial() Then
            MsgError("Communication Error")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Sends a fixed sequence of command values to register 464 through SerialWriteInt16, pausing
    ''' after each one. The sequence is 2, then 3 only in TestPhase, then 4 in TestPhase or
    ''' DebugMode, then 8 and finally 1. A normal session sends 2, 8, 1 and waits 200 + 200 + 1000
    ''' ms; a TestPhase session sends 2, 3, 4, 8, 1 and waits 1800 ms. EpromStore stays True for the
    ''' whole sequence.
    ''' </summary>
    Public Function ModuleEepromStore() As Boolean
        EpromStore = True
        Dim command As Short = 2
        ' The write and the flag reset share one line, so EpromStore is set back to False before
        ' every early return after a failed write.
        If Not SerialWriteInt16(464, command) Then EpromStore = False : Return False
        ' Each pause blocks the calling thread for its full length.
        System.Threading.Thread.Sleep(200)
        If TestPhase Then
            command = 3
            If Not SerialWriteInt16(464, command) Then EpromStore = False : Return False
            System.Threading.Thread.Sleep(200)
        End If
        If TestPhase Or DebugMode Then
            command = 4
            If Not SerialWriteInt16(464, command) Then EpromStore = False : Return False
            System.Threading.Thread.Sleep(200)
        End If
        command = 8
        If Not SerialWriteInt16(464, command) Then EpromStore = False : Return False
        System.Threading.Thread.Sleep(200)
        command = 1
        If Not SerialWriteInt16(464, command) Then EpromStore = False : Return False
        ' The last command gets the longest pause, 1000 ms, before EpromStore is cleared.
        System.Threading.Thread.Sleep(1000)
        EpromStore = False
        Return True
    End Function

    ''' <summary>
    ''' Second half of opening a file. After ReadFromFile(br) has filled ConfigInfo, this copies it
    ''' to the panels and refreshes the title. Star is set True only after VarsToScreen, so filling
    ''' the screen does not count as an edit while later panel edits do.
    ''' </summary>
    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        Star = True
    End Sub

    ''' <summary>
    ''' Resets to defaults. ConfigInfo is reset first through VarsInitialization, then each panel
    ''' runs its Initialization. VarsToScreen is not called, so the panels are not refreshed from
    ''' ConfigInfo here. Clearing the file name and setting ReadModule and Star True means the next
    ''' panel edit sets AnyChange.
    ''' </summary>
    Public Sub _Load()
        D5212Q.Init.VarsInitialization()
        Pnl_Output1.Initialization("Output 1")
        Pnl_Output2.Initialization("Output 2")
        Pnl_Output3.Initialization("Output 3")
        Pnl_Output4.Initialization("Output 4")
        Pnl_Input1.Initialization("Input 1")
        Pnl_Input2.Initialization("Input 2")
        Pnl_Input3.Initialization("Input 3")
        Pnl_Input4.Initialization("Input 4")
        Pnl_Alarm1.Initialization("Alarm 1")
        ModuleFileName = ""
        ReadModule = True
        Star = True
    End Sub

    ''' <summary>
    ''' Delegates to the logger panel and turns its result into a boxed Boolean.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Object
        If Not Me.Pnl_Logger.SaveCsvFile(FName) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Runs each panel's own Check in a fixed order and stops at the first failure, so later panels
    ''' are not checked once one fails. WriteToFile and WriteToModule both return False without
    ''' doing anything when this fails.
    ''' </summary>
    Private Function Check() As Boolean
        If Not Pnl_Input1.Check() Then Return False
        If Not Pnl_Input2.Check() Then Return False
        If Not Pnl_Input3.Check() Then Return False
        If Not Pnl_Input4.Check() Then Return False
        If Not Pnl_Output1.Check() Then Return False
        If Not Pnl_Output2.Check() Then Return False
        If Not Pnl_Output3.Check() Then Return False
        If Not Pnl_Output4.Check() Then Return False
        If Not Pnl_Alarm1.Check() Then Return False
        Return True
    End Function

#End Region

#Region "Hide and UnHide tab"

    ''' <summary>
    ''' Removes a page from Main_Tab and appends it to ArrTabs. A page's position in ArrTabs is the
    ''' only handle UnHideTab has, so the order of HideTab calls defines the indices.
    ''' </summary>
    Private Sub HideTab(ByVal tabPage As TabPage)
        Tab = tabPage
        ArrTabs.Add(Tab)
        ' TabPages.Remove only detaches the page. The TabPage object lives on in ArrTabs and can
        ' be added back.
        Me.Main_Tab.TabPages.Remove(tabPage)
    End Sub
    ''' <summary>
    ''' Appends ArrTabs(ShowTab) to the end of Main_Tab. ArrTabs is not shortened, so the same index
    ''' stays valid for later calls, while an index past the end of the list raises an exception.
    ''' </summary>
    Private Sub UnHideTab(ByVal ShowTab As Integer)
        Me.Main_Tab.TabPages.Add(ArrTabs(ShowTab))
    End Sub
    ''' <summary>
    ''' SWC5090's name for UnHideTab, called in debug mode.
    ''' </summary>
    Public Sub UnHideTabPageD5212Q(ByVal ShowTab As Integer)
        ' The index follows TabEnum: 0 is the Debug page and 1 the Calibration page.
        UnHideTab(ShowTab)
    End Sub
    ''' <summary>
    ''' These values index ArrTabs and are valid only because Load hides Debug before Calibration.
    ''' Any later HideTab call appends after these two entries.
    ''' </summary>
    Private Enum TabEnum As Integer
        Calibration = 1
        Debug = 0
    End Enum

#End Region

#Region "On Tick events"

    ''' <summary>
    ''' Called from D5212Q_Timer_Tick after its InputInfo check. It reads the live inputs, the alarm
    ''' virtual state and the four output virtual values, then passes them to the monitor, chart,
    ''' debug and logger panels. The order matters: the cached In*Value and Out*Value fields must be
    ''' set before the chart and logger steps read them.
    ''' </summary>
    Friend Sub On_Tick_Events()

        '' Aquisition Input and Alarm state
        D5212Q.InputInfo.ReadFromSerial()
        ' The alarm state and the output virtual values come from the debug register set, and they
        ' are read on every tick even when DebugMode is off.
        D5212Q.DebugInfo.ALR1_VIRTUAL_STATE.ReadFromSerial()
        D5212Q.DebugInfo.OUT1_VIRTUAL_VALUE.ReadFromSerial()
        D5212Q.DebugInfo.OUT2_VIRTUAL_VALUE.ReadFromSerial()
        D5212Q.DebugInfo.OUT3_VIRTUAL_VALUE.ReadFromSerial()
        D5212Q.DebugInfo.OUT4_VIRTUAL_VALUE.ReadFromSerial()

        ' Output values pass through Pnl_Monitor. The formatted strings are stored there first,
        ' then read back into Out1Value to Out4Value, which converts them to Integer.
        Pnl_Monitor._OUT1_VIRTUAL = D5212Q.DebugInfo.OUT1_VIRTUAL_VALUE.ToStringFormat(1, 0)
        Pnl_Monitor._OUT2_VIRTUAL = D5212Q.DebugInfo.OUT2_VIRTUAL_VALUE.ToStringFormat(1, 0)
        Pnl_Monitor._OUT3_VIRTUAL = D5212Q.DebugInfo.OUT3_VIRTUAL_VALUE.ToStringFormat(1, 0)
        Pnl_Monitor._OUT4_VIRTUAL = D5212Q.DebugInfo.OUT4_VIRTUAL_VALUE.ToStringFormat(1, 0)

        ' The Calib*Value variables keep the raw register values, which DebugParameters hands to
        ' Pnl_Debug. The In*Value fields below keep the formatted text used for display, charting
        ' and logging.
        CalibIn1Value = D5212Q.InputInfo.IN1_DATA.value
        CalibIn2Value = D5212Q.InputInfo.IN2_DATA.value
        CalibIn3Value = D5212Q.InputInfo.IN3_DATA.value
        CalibIn4Value = D5212Q.InputInfo.IN4_DATA.value

        In1Value = D5212Q.InputInfo.IN1_DATA.ToStringFormat(1, 0)
        In2Value = D5212Q.InputInfo.IN2_DATA.ToStringFormat(1, 0)
        In3Value = D5212Q.InputInfo.IN3_DATA.ToStringFormat(1, 0)
        In4Value = D5212Q.InputInfo.IN4_DATA.ToStringFormat(1, 0)

        Out1Value = Pnl_Monitor._OUT1_VIRTUAL
        Out2Value = Pnl_Monitor._OUT2_VIRTUAL
        Out3Value = Pnl_Monitor._OUT3_VIRTUAL
        Out4Value = Pnl_Monitor._OUT4_VIRTUAL

        ''''' Update Chart Data

        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input1 Then Pnl_Chart.Acquiring_data(In1Value)
        ' Together with the check above, these lines give the chart one sample per tick, and only
        ' for the monitored quantity. Inputs are passed as formatted strings and outputs as
        ' integers.
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input2 Then Pnl_Chart.Acquiring_data(In2Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input3 Then Pnl_Chart.Acquiring_data(In3Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input4 Then Pnl_Chart.Acquiring_data(In4Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output1 Then Pnl_Chart.Acquiring_data(Out1Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output2 Then Pnl_Chart.Acquiring_data(Out2Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output3 Then Pnl_Chart.Acquiring_data(Out3Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output4 Then Pnl_Chart.Acquiring_data(Out4Value)


        '' Update Monitor parameters
        Pnl_Monitor._IN1_MEAS = In1Value
        Pnl_Monitor._IN2_MEAS = In2Value
        Pnl_Monitor._IN3_MEAS = In3Value
        Pnl_Monitor._IN4_MEAS = In4Value
        ' Fault flags and the alarm state go to the monitor as raw register values, not as
        ' formatted text.
        Pnl_Monitor._Flt1_status = D5212Q.InputInfo.IN1_FAULT.value
        Pnl_Monitor._Flt2_status = D5212Q.InputInfo.IN2_FAULT.value
        Pnl_Monitor._Flt3_status = D5212Q.InputInfo.IN3_FAULT.value
        Pnl_Monitor._Flt4_status = D5212Q.InputInfo.IN4_FAULT.value
        Pnl_Monitor._ALR1_Status = D5212Q.DebugInfo.ALR1_VIRTUAL_STATE.value

        ' The two error counters are read over serial only in DebugMode, which adds two reads to
        ' each tick.
        If DebugMode = True Then DebugParameters()

        ' Logging runs only while DataRegCompleted is False. Flt_evaluation rebuilds Flt_Array
        ' from the values just read, so the logger receives fault flags from the same tick as the
        ' input strings.
        If DataRegCompleted = False Then
            Flt_evaluation()
            If DataRegCompleted = False Then Pnl_Logger.Data_Registration(Flt_Array, In1Value, In2Value, In3Value, In4Value)
        End If

    End Sub

    ''' <summary>
    ''' Clears and refills Flt_Array so it never carries entries from an earlier tick.
    ''' Data_Registration receives the entries in this order: input 1 to 4 faults, then the alarm
    ''' state.
    ''' </summary>
    Private Sub Flt_evaluation()

        Flt_Array.Clear()

        Flt_Array.Add(D5212Q.InputInfo.IN1_FAULT.value)
        Flt_Array.Add(D5212Q.InputInfo.IN2_FAULT.value)
        Flt_Array.Add(D5212Q.InputInfo.IN3_FAULT.value)
        Flt_Array.Add(D5212Q.InputInfo.IN4_FAULT.value)
        Flt_Array.Add(D5212Q.DebugInfo.ALR1_VIRTUAL_STATE.value)

    End Sub

    ''' <summary>
    ''' Reads both error counters fresh, then copies this tick's raw input values from the
    ''' Calib*Value variables, the alarm virtual state and the counters into Pnl_Debug.
    ''' </summary>
    Private Sub DebugParameters()

        ''Update Debug parameters
        D5212Q.DebugInfo.MOD_ERROR_COUNT.ReadFromSerial()
        D5212Q.DebugInfo.HEAD_ERROR_COUNT.ReadFromSerial()

        Pnl_Debug._In1_Value = CalibIn1Value
        Pnl_Debug._In2_Value = CalibIn2Value
        Pnl_Debug._In3_Value = CalibIn3Value
        Pnl_Debug._In4_Value = CalibIn4Value
        Pnl_Debug._Alr_Virtual_Value = D5212Q.DebugInfo.ALR1_VIRTUAL_STATE.value
        Pnl_Debug._CommErrors = D5212Q.DebugInfo.HEAD_ERROR_COUNT.value
        Pnl_Debug._ModBusErrors = D5212Q.DebugInfo.MOD_ERROR_COUNT.value

    End Sub

#End Region

#Region "Vars to/from screen"
    ''' <summary>
    ''' Copies every panel setting into ConfigInfo, the step that must come before WriteToSerial.
    ''' Numeric text goes through FromStringFormat, while enums and flags are assigned directly to
    ''' .value. Input scaling is split across panels: the range limits come from Pnl_InputN, but
    ''' IN_n_DOWN and IN_n_UP come from the matching Pnl_OutputN's _InputDownScale and
    ''' _InputUpScale.
    ''' </summary>
    Public Sub VarsFromScreen()
        D5212Q.ConfigInfo.IN1_FLT_SWITCH.value = Pnl_Input1._OutOfRange
        D5212Q.ConfigInfo.IN1_DOWN.FromStringFormat(Pnl_Output1._InputDownScale, 1, 0)
        D5212Q.ConfigInfo.IN1_UP.FromStringFormat(Pnl_Output1._InputUpScale, 1, 0)
        D5212Q.ConfigInfo.IN1_RANGE_LOW.FromStringFormat(Pnl_Input1._LowThr, 1, 0)
        D5212Q.ConfigInfo.IN1_RANGE_HIGH.FromStringFormat(Pnl_Input1._HighThr, 1, 0)

        D5212Q.ConfigInfo.IN2_FLT_SWITCH.value = Pnl_Input2._OutOfRange
        D5212Q.ConfigInfo.IN2_DOWN.FromStringFormat(Pnl_Output2._InputDownScale, 1, 0)
        D5212Q.ConfigInfo.IN2_UP.FromStringFormat(Pnl_Output2._InputUpScale, 1, 0)
        D5212Q.ConfigInfo.IN2_RANGE_LOW.FromStringFormat(Pnl_Input2._LowThr, 1, 0)
        D5212Q.ConfigInfo.IN2_RANGE_HIGH.FromStringFormat(Pnl_Input2._HighThr, 1, 0)

        D5212Q.ConfigInfo.IN3_FLT_SWITCH.value = Pnl_Input3._OutOfRange
        D5212Q.ConfigInfo.IN3_DOWN.FromStringFormat(Pnl_Output3._InputDownScale, 1, 0)
        D5212Q.ConfigInfo.IN3_UP.FromStringFormat(Pnl_Output3._InputUpScale, 1, 0)
        D5212Q.ConfigInfo.IN3_RANGE_LOW.FromStringFormat(Pnl_Input3._LowThr, 1, 0)
        D5212Q.ConfigInfo.IN3_RANGE_HIGH.FromStringFormat(Pnl_Input3._HighThr, 1, 0)

        D5212Q.ConfigInfo.IN4_FLT_SWITCH.value = Pnl_Input4._OutOfRange
        D5212Q.ConfigInfo.IN4_DOWN.FromStringFormat(Pnl_Output4._InputDownScale, 1, 0)
        D5212Q.ConfigInfo.IN4_UP.FromStringFormat(Pnl_Output4._InputUpScale, 1, 0)
        D5212Q.ConfigInfo.IN4_RANGE_LOW.FromStringFormat(Pnl_Input4._LowThr, 1, 0)
        D5212Q.ConfigInfo.IN4_RANGE_HIGH.FromStringFormat(Pnl_Input4._HighThr, 1, 0)

        D5212Q.ConfigInfo.OUT1_DOWN.FromStringFormat(Pnl_Output1._OutputDownScale, 1, 0)
        D5212Q.ConfigInfo.OUT1_UP.FromStringFormat(Pnl_Output1._OutputUpScale, 1, 0)
        D5212Q.ConfigInfo.OUT1_UNDER.FromStringFormat(Pnl_Output1._OutputUnderRange, 1, 0)
        D5212Q.ConfigInfo.OUT1_OVER.FromStringFormat(Pnl_Output1._OutputOverRange, 1, 0)
        D5212Q.ConfigInfo.OUT1_FLT.FromStringFormat(Pnl_Output1._OutputFaultValue, 1, 0)
        D5212Q.ConfigInfo.OUT1_FLT_MSK.value = Pnl_Output1._OutputFault
        D5212Q.ConfigInfo.OUT1_IN_MUX_A.value = Pnl_Output1._Input_A_Selector
        D5212Q.ConfigInfo.OUT1_IN_MUX_B.value = Pnl_Output1._Input_B_Selector
        D5212Q.ConfigInfo.OUT1_OP.value = Pnl_Output1._Operation_Type
        ' OUTn_SOURCE is always written as 1, whatever _OutputType shows. After a write and a read
        ' back, VarsToScreen sets _OutputType to 1, which PrintOutputsConfig labels "0-20 mA
        ' Source".
        D5212Q.ConfigInfo.OUT1_SOURCE.value = 1

        D5212Q.ConfigInfo.OUT2_DOWN.FromStringFormat(Pnl_Output2._OutputDownScale, 1, 0)
        D5212Q.ConfigInfo.OUT2_UP.FromStringFormat(Pnl_Output2._OutputUpScale, 1, 0)
        D5212Q.ConfigInfo.OUT2_UNDER.FromStringFormat(Pnl_Output2._OutputUnderRange, 1, 0)
        D5212Q.ConfigInfo.OUT2_OVER.FromStringFormat(Pnl_Output2._OutputOverRange, 1, 0)
        D5212Q.ConfigInfo.OUT2_FLT.FromStringFormat(Pnl_Output2._OutputFaultValue, 1, 0)
        D5212Q.ConfigInfo.OUT2_FLT_MSK.value = Pnl_Output2._OutputFault
        D5212Q.ConfigInfo.OUT2_IN_MUX_A.value = Pnl_Output2._Input_A_Selector
        D5212Q.ConfigInfo.OUT2_IN_MUX_B.value = Pnl_Output2._Input_B_Selector
        D5212Q.ConfigInfo.OUT2_OP.value = Pnl_Output2._Operation_Type
        D5212Q.ConfigInfo.OUT2_SOURCE.value = 1

        D5212Q.ConfigInfo.OUT3_DOWN.FromStringFormat(Pnl_Output3._OutputDownScale, 1, 0)
        D5212Q.ConfigInfo.OUT3_UP.FromStringFormat(Pnl_Output3._OutputUpScale, 1, 0)
        D5212Q.ConfigInfo.OUT3_UNDER.FromStringFormat(Pnl_Output3._OutputUnderRange, 1, 0)
        D5212Q.ConfigInfo.OUT3_OVER.FromStringFormat(Pnl_Output3._OutputOverRange, 1, 0)
        D5212Q.ConfigInfo.OUT3_FLT.FromStringFormat(Pnl_Output3._OutputFaultValue, 1, 0)
        D5212Q.ConfigInfo.OUT3_FLT_MSK.value = Pnl_Output3._OutputFault
        D5212Q.ConfigInfo.OUT3_IN_MUX_A.value = Pnl_Output3._Input_A_Selector
        D5212Q.ConfigInfo.OUT3_IN_MUX_B.value = Pnl_Output3._Input_B_Selector
        D5212Q.ConfigInfo.OUT3_OP.value = Pnl_Output3._Operation_Type
        D5212Q.ConfigInfo.OUT3_SOURCE.value = 1

        D5212Q.ConfigInfo.OUT4_DOWN.FromStringFormat(Pnl_Output4._OutputDownScale, 1, 0)
        D5212Q.ConfigInfo.OUT4_UP.FromStringFormat(Pnl_Output4._OutputUpScale, 1, 0)
        D5212Q.ConfigInfo.OUT4_UNDER.FromStringFormat(Pnl_Output4._OutputUnderRange, 1, 0)
        D5212Q.ConfigInfo.OUT4_OVER.FromStringFormat(Pnl_Output4._OutputOverRange, 1, 0)
        D5212Q.ConfigInfo.OUT4_FLT.FromStringFormat(Pnl_Output4._OutputFaultValue, 1, 0)
        D5212Q.ConfigInfo.OUT4_FLT_MSK.value = Pnl_Output4._OutputFault
        D5212Q.ConfigInfo.OUT4_IN_MUX_A.value = Pnl_Output4._Input_A_Selector
        D5212Q.ConfigInfo.OUT4_IN_MUX_B.value = Pnl_Output4._Input_B_Selector
        D5212Q.ConfigInfo.OUT4_OP.value = Pnl_Output4._Operation_Type
        D5212Q.ConfigInfo.OUT4_SOURCE.value = 1

        D5212Q.ConfigInfo.TAG1.value = Pnl_Input1._ModuleTag
        D5212Q.ConfigInfo.TAG2.value = Pnl_Input2._ModuleTag
        D5212Q.ConfigInfo.TAG3.value = Pnl_Input3._ModuleTag
        D5212Q.ConfigInfo.TAG4.value = Pnl_Input4._ModuleTag

        D5212Q.ConfigInfo.ALR1_CFG.value = Pnl_Alarm1._AlarmType
        ' The acknowledge setting is always written as 0; no panel value feeds it.
        D5212Q.ConfigInfo.ALR1_ACK_CFG.value = 0
        D5212Q.ConfigInfo.ALR1_CONTACT.value = Pnl_Alarm1._AlarmContactPosition
        D5212Q.ConfigInfo.ALR1_FLT_CFG.value = Pnl_Alarm1._AlarmFault
        D5212Q.ConfigInfo.ALR1_FLT_MSK.value = Pnl_Alarm1._AlarmFaultMask
        D5212Q.ConfigInfo.ALR1_IN_MUX_A.value = Pnl_Alarm1._Alr_IN_A_Selector
        D5212Q.ConfigInfo.ALR1_IN_MUX_B.value = Pnl_Alarm1._Alr_IN_B_Selector
        D5212Q.ConfigInfo.ALR1_OP.value = Pnl_Alarm1._Operation_Type
        ' The lock enum is mapped explicitly: Active gives 1 and Inactive gives 0. Any other value
        ' leaves ALR1_LOCK as it was.
        Select Case Pnl_Alarm1._AlarmLock
            Case (Pnl_Alarm.AlarmLock.Active)
                D5212Q.ConfigInfo.ALR1_LOCK.value = 1
            Case (Pnl_Alarm.AlarmLock.Inactive)
                D5212Q.ConfigInfo.ALR1_LOCK.value = 0
        End Select
        ' Pnl_Fault_on_bus1 is not part of Check, Parent_initialization or Pnl_Status, but its
        ' selector is saved here and restored in VarsToScreen.
        D5212Q.ConfigInfo.FLT_BUS_CFG.value = Pnl_Fault_on_bus1._FltBusSelector
        D5212Q.ConfigInfo.ALR1_DELAY_ON.FromStringFormat(Pnl_Alarm1._DelayOn, 1)
        D5212Q.ConfigInfo.ALR1_DELAY_OFF.FromStringFormat(Pnl_Alarm1._DelayOff, 1)
        D5212Q.ConfigInfo.ALR1_THR_LOW.FromStringFormat(Pnl_Alarm1._LowThr, 1, 0)
        D5212Q.ConfigInfo.ALR1_THR_HIGH.FromStringFormat(Pnl_Alarm1._HighThr, 1, 0)
        D5212Q.ConfigInfo.ALR1_THR_LOW_HYST.FromStringFormat(Pnl_Alarm1._LowHyst, 1, 0)
        D5212Q.ConfigInfo.ALR1_THR_HIGH_HYST.FromStringFormat(Pnl_Alarm1._HighHyst, 1, 0)

        ' In DebugMode the calibration registers are sent over serial at this point, so any caller
        ' of VarsFromScreen also causes a serial write in that mode.
        If DebugMode = True Then Write_Calibration_parameters()
    End Sub
    ''' <summary>
    ''' Reverse of VarsFromScreen: fills every panel from ConfigInfo, using ToStringFormat for
    ''' numbers and .value for enums and flags. ReadFromModule clears Star before calling it, and
    ''' ReadFromFile() sets Star only afterwards, so panel notifications raised here are not counted
    ''' as edits. It ends by reapplying the chart setup.
    ''' </summary>
    Public Sub VarsToScreen()
        Pnl_Input1._OutOfRange = D5212Q.ConfigInfo.IN1_FLT_SWITCH.value
        Pnl_Output1._InputDownScale = D5212Q.ConfigInfo.IN1_DOWN.ToStringFormat(1, 0)
        Pnl_Output1._InputUpScale = D5212Q.ConfigInfo.IN1_UP.ToStringFormat(1, 0)
        Pnl_Input1._LowThr = D5212Q.ConfigInfo.IN1_RANGE_LOW.ToStringFormat(1, 0)
        Pnl_Input1._HighThr = D5212Q.ConfigInfo.IN1_RANGE_HIGH.ToStringFormat(1, 0)

        Pnl_Input2._OutOfRange = D5212Q.ConfigInfo.IN2_FLT_SWITCH.value
        Pnl_Output2._InputDownScale = D5212Q.ConfigInfo.IN2_DOWN.ToStringFormat(1, 0)
        Pnl_Output2._InputUpScale = D5212Q.ConfigInfo.IN2_UP.ToStringFormat(1, 0)
        Pnl_Input2._LowThr = D5212Q.ConfigInfo.IN2_RANGE_LOW.ToStringFormat(1, 0)
        Pnl_Input2._HighThr = D5212Q.ConfigInfo.IN2_RANGE_HIGH.ToStringFormat(1, 0)

        Pnl_Input3._OutOfRange = D5212Q.ConfigInfo.IN3_FLT_SWITCH.value
        Pnl_Output3._InputDownScale = D5212Q.ConfigInfo.IN3_DOWN.ToStringFormat(1, 0)
        Pnl_Output3._InputUpScale = D5212Q.ConfigInfo.IN3_UP.ToStringFormat(1, 0)
        Pnl_Input3._LowThr = D5212Q.ConfigInfo.IN3_RANGE_LOW.ToStringFormat(1, 0)
        Pnl_Input3._HighThr = D5212Q.ConfigInfo.IN3_RANGE_HIGH.ToStringFormat(1, 0)

        Pnl_Input4._OutOfRange = D5212Q.ConfigInfo.IN4_FLT_SWITCH.value
        Pnl_Output4._InputDownScale = D5212Q.ConfigInfo.IN4_DOWN.ToStringFormat(1, 0)
        Pnl_Output4._InputUpScale = D5212Q.ConfigInfo.IN4_UP.ToStringFormat(1, 0)
        Pnl_Input4._LowThr = D5212Q.ConfigInfo.IN4_RANGE_LOW.ToStringFormat(1, 0)
        Pnl_Input4._HighThr = D5212Q.ConfigInfo.IN4_RANGE_HIGH.ToStringFormat(1, 0)

        Pnl_Output1._OutputDownScale = D5212Q.ConfigInfo.OUT1_DOWN.ToStringFormat(1, 0)
        Pnl_Output1._OutputUpScale = D5212Q.ConfigInfo.OUT1_UP.ToStringFormat(1, 0)
        Pnl_Output1._OutputUnderRange = D5212Q.ConfigInfo.OUT1_UNDER.ToStringFormat(1, 0)
        Pnl_Output1._OutputOverRange = D5212Q.ConfigInfo.OUT1_OVER.ToStringFormat(1, 0)
        Pnl_Output1._OutputFaultValue = D5212Q.ConfigInfo.OUT1_FLT.ToStringFormat(1, 0)
        Pnl_Output1._OutputFault = D5212Q.ConfigInfo.OUT1_FLT_MSK.value
        Pnl_Output1._Input_A_Selector = D5212Q.ConfigInfo.OUT1_IN_MUX_A.value
        Pnl_Output1._Input_B_Selector = D5212Q.ConfigInfo.OUT1_IN_MUX_B.value
        Pnl_Output1._Operation_Type = D5212Q.ConfigInfo.OUT1_OP.value
        Pnl_Output1._OutputType = D5212Q.ConfigInfo.OUT1_SOURCE.value

        Pnl_Output2._OutputDownScale = D5212Q.ConfigInfo.OUT2_DOWN.ToStringFormat(1, 0)
        Pnl_Output2._OutputUpScale = D5212Q.ConfigInfo.OUT2_UP.ToStringFormat(1, 0)
        Pnl_Output2._OutputUnderRange = D5212Q.ConfigInfo.OUT2_UNDER.ToStringFormat(1, 0)
        Pnl_Output2._OutputOverRange = D5212Q.ConfigInfo.OUT2_OVER.ToStringFormat(1, 0)
        Pnl_Output2._OutputFaultValue = D5212Q.ConfigInfo.OUT2_FLT.ToStringFormat(1, 0)
        Pnl_Output2._OutputFault = D5212Q.ConfigInfo.OUT2_FLT_MSK.value
        Pnl_Output2._Input_A_Selector = D5212Q.ConfigInfo.OUT2_IN_MUX_A.value
        Pnl_Output2._Input_B_Selector = D5212Q.ConfigInfo.OUT2_IN_MUX_B.value
        Pnl_Output2._Operation_Type = D5212Q.ConfigInfo.OUT2_OP.value
        Pnl_Output2._OutputType = D5212Q.ConfigInfo.OUT2_SOURCE.value
        Pnl_Output2._OutputType = D5212Q.ConfigInfo.OUT2_SOURCE.value

        Pnl_Output3._OutputDownScale = D5212Q.ConfigInfo.OUT3_DOWN.ToStringFormat(1, 0)
        Pnl_Output3._OutputUpScale = D5212Q.ConfigInfo.OUT3_UP.ToStringFormat(1, 0)
        Pnl_Output3._OutputUnderRange = D5212Q.ConfigInfo.OUT3_UNDER.ToStringFormat(1, 0)
        Pnl_Output3._OutputOverRange = D5212Q.ConfigInfo.OUT3_OVER.ToStringFormat(1, 0)
        Pnl_Output3._OutputFaultValue = D5212Q.ConfigInfo.OUT3_FLT.ToStringFormat(1, 0)
        Pnl_Output3._OutputFault = D5212Q.ConfigInfo.OUT3_FLT_MSK.value
        Pnl_Output3._Input_A_Selector = D5212Q.ConfigInfo.OUT3_IN_MUX_A.value
        Pnl_Output3._Input_B_Selector = D5212Q.ConfigInfo.OUT3_IN_MUX_B.value
        Pnl_Output3._Operation_Type = D5212Q.ConfigInfo.OUT3_OP.value
        Pnl_Output3._OutputType = D5212Q.ConfigInfo.OUT3_SOURCE.value

        Pnl_Output4._OutputDownScale = D5212Q.ConfigInfo.OUT4_DOWN.ToStringFormat(1, 0)
        Pnl_Output4._OutputUpScale = D5212Q.ConfigInfo.OUT4_UP.ToStringFormat(1, 0)
        Pnl_Output4._OutputUnderRange = D5212Q.ConfigInfo.OUT4_UNDER.ToStringFormat(1, 0)
        Pnl_Output4._OutputOverRange = D5212Q.ConfigInfo.OUT4_OVER.ToStringFormat(1, 0)
        Pnl_Output4._OutputFaultValue = D5212Q.ConfigInfo.OUT4_FLT.ToStringFormat(1, 0)
        Pnl_Output4._OutputFault = D5212Q.ConfigInfo.OUT4_FLT_MSK.value
        Pnl_Output4._Input_A_Selector = D5212Q.ConfigInfo.OUT4_IN_MUX_A.value
        Pnl_Output4._Input_B_Selector = D5212Q.ConfigInfo.OUT4_IN_MUX_B.value
        Pnl_Output4._Operation_Type = D5212Q.ConfigInfo.OUT4_OP.value
        Pnl_Output4._OutputType = D5212Q.ConfigInfo.OUT4_SOURCE.value

        Pnl_Input1._ModuleTag = D5212Q.ConfigInfo.TAG1.value
        Pnl_Input2._ModuleTag = D5212Q.ConfigInfo.TAG2.value
        Pnl_Input3._ModuleTag = D5212Q.ConfigInfo.TAG3.value
        Pnl_Input4._ModuleTag = D5212Q.ConfigInfo.TAG4.value

        Pnl_Alarm1._AlarmType = D5212Q.ConfigInfo.ALR1_CFG.value
        Pnl_Alarm1._AlarmContactPosition = D5212Q.ConfigInfo.ALR1_CONTACT.value
        Pnl_Alarm1._AlarmFault = D5212Q.ConfigInfo.ALR1_FLT_CFG.value
        Pnl_Alarm1._AlarmFaultMask = D5212Q.ConfigInfo.ALR1_FLT_MSK.value
        Pnl_Alarm1._Alr_IN_A_Selector = D5212Q.ConfigInfo.ALR1_IN_MUX_A.value
        Pnl_Alarm1._Alr_IN_B_Selector = D5212Q.ConfigInfo.ALR1_IN_MUX_B.value
        Pnl_Alarm1._Operation_Type = D5212Q.ConfigInfo.ALR1_OP.value
        Pnl_Alarm1._DelayOn = D5212Q.ConfigInfo.ALR1_DELAY_ON.ToStringFormat(1)
        Pnl_Alarm1._DelayOff = D5212Q.ConfigInfo.ALR1_DELAY_OFF.ToStringFormat(1)
        Pnl_Alarm1._LowThr = D5212Q.ConfigInfo.ALR1_THR_LOW.ToStringFormat(1, 0)
        Pnl_Alarm1._HighThr = D5212Q.ConfigInfo.ALR1_THR_HIGH.ToStringFormat(1, 0)
        Pnl_Alarm1._LowHyst = D5212Q.ConfigInfo.ALR1_THR_LOW_HYST.ToStringFormat(1, 0)
        Pnl_Alarm1._HighHyst = D5212Q.ConfigInfo.ALR1_THR_HIGH_HYST.ToStringFormat(1, 0)
        Pnl_Alarm1._AlarmLock = D5212Q.ConfigInfo.ALR1_LOCK.value

        Pnl_Fault_on_bus1._FltBusSelector = D5212Q.ConfigInfo.FLT_BUS_CFG.value

        ' In DebugMode this performs a serial read, even when the values just shown came from a
        ' file.
        If DebugMode = True Then Read_Calibration_parameters()

        ' Reapplies the chart titles and axis labels for whichever value is currently monitored.
        ChartUpdating()

    End Sub
    ''' <summary>
    ''' Reads calibration over serial, then refreshes Pnl_Calibration. The panel update runs
    ''' whatever the read returned.
    ''' </summary>
    Public Sub Read_Calibration_parameters()
        CalibReadFromSerial()
        Pnl_Calibration.UpdateValues()
    End Sub
    ''' <summary>
    ''' VarsFromScreen calls this in DebugMode to send the calibration registers.
    ''' </summary>
    Public Sub Write_Calibration_parameters()
        CalibWriteToSerial()
    End Sub


#End Region

#Region "Main Functions"

    ''' <summary>
    ''' The toggle is based on the timer's own Enabled state, so it stays in step even after the
    ''' tick handler has called TimerStop.
    ''' </summary>
    Public Sub TmStartStop()

        If D5212Q_Timer.Enabled = True Then
            TimerStop()
        Else
            TimerStart()
        End If

    End Sub

    ''' <summary>
    ''' Starts live scanning. ModuleCheck must succeed first. With the Config password the module's
    ''' configuration is then read into the screen while the waiting panel shows. After that the
    ''' timer is enabled, the menu and editing panels are disabled, and the chart sample count
    ''' restarts at 0.
    ''' </summary>
    Public Sub TimerStart()

        If Not MainForm.ModuleCheck() Then Return

        MainForm.ShowWaitingPanel(True)

        Star = False

        MainForm.UpdateTitle()

        ' Only the Config password level reads the configuration at start. Other levels begin
        ' scanning with the values already on screen.
        If SelectedPwd = GeneralPwdEnum.Config Then
            ReadFromModule()
        End If

        MainForm.ShowWaitingPanel(False)

        ' AnyChange is cleared after the optional read, so edits made before starting are no
        ' longer flagged.
        AnyChange = False

        ModuleFileName = ""
        MainForm.UpdateTitle()

        Pnl_Monitor.BT_START.Text = "Stop"
        D5212Q_Timer.Enabled = True
        MainForm.SetStatusText("Data Scanning")
        MainForm.OdometerRunning(True)
        MainForm.DisableMenu()
        Pnl_Status(False)
        Pnl_Chart._NSamples = 0
        Pnl_Chart.BT_ChartCfg.Enabled = True

    End Sub


    ''' <summary>
    ''' Re-enables editing. Pnl_Status(True) turns all editing panels on, and UserRole(SessionRole)
    ''' runs last so a Guest session goes back to read-only.
    ''' </summary>
    Public Sub TimerStop()
        Pnl_Monitor.BT_START.Text = "Start"
        D5212Q_Timer.Enabled = False
        MainForm.SetStatusText("Data Editing")
        MainForm.OdometerRunning(False)
        MainForm.EnableMenu()
        Pnl_Status(True)
        Pnl_Chart.BT_ChartCfg.Enabled = True
        UserRole(SessionRole)
    End Sub

    ''' <summary>
    ''' Each tick first reads InputInfo as a link check. On failure the timer is disabled before the
    ''' error is shown and MainPanelSetup runs, so no further ticks fire. On success, On_Tick_Events
    ''' does the full update.
    ''' </summary>
    Private Sub D5212Q_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles D5212Q_Timer.Tick

        If D5212Q.InputInfo.ReadFromSerial() = False Then
            Me.TimerStop()
            MsgError(" Communication Error")
            MainForm.MainPanelSetup()
            Return
        End If
        On_Tick_Events()
    End Sub

#End Region

#Region "Chart functions"

    ''' <summary>
    ''' Calls Pnl_Chart.Init with the title and axis labels for the monitored input or output.
    ''' Inputs and outputs differ only in the title and the y-axis label. A _MonitoredValue outside
    ''' the eight cases leaves the chart as it was.
    ''' </summary>
    Public Sub ChartUpdating()

        '' Initialize Point parameters
        Dim Point1 As New PointF
        Dim Point2 As New PointF
        Dim Point3 As New PointF
        ''' Chart configuration
        Select Case Pnl_Chart._MonitoredValue

            Case Pnl_Chart.Monitored_Value.Input1
                Pnl_Chart.Init("D5212Q", "Input 1", " Time [s]", " Input [µA]", Pnl_Chart.Monitored_Value.Input1)

            Case Pnl_Chart.Monitored_Value.Input2
                Pnl_Chart.Init("D5212Q", "Input 2", " Time [s]", " Input [µA]", Pnl_Chart.Monitored_Value.Input2)

            Case Pnl_Chart.Monitored_Value.Input3
                Pnl_Chart.Init("D5212Q", "Input 3", " Time [s]", " Input [µA]", Pnl_Chart.Monitored_Value.Input3)

            Case Pnl_Chart.Monitored_Value.Input4
                Pnl_Chart.Init("D5212Q", "Input 4", " Time [s]", " Input [µA]", Pnl_Chart.Monitored_Value.Input4)

            Case Pnl_Chart.Monitored_Value.Output1
                Pnl_Chart.Init("D5212Q", "Output 1", " Time [s]", " Output [µA] ", Pnl_Chart.Monitored_Value.Output1)

            Case Pnl_Chart.Monitored_Value.Output2
                Pnl_Chart.Init("D5212Q", "Output 2", " Time [s]", " Output [µA] ", Pnl_Chart.Monitored_Value.Output2)

            Case Pnl_Chart.Monitored_Value.Output3
                Pnl_Chart.Init("D5212Q", "Output 3", " Time [s]", " Output [µA] ", Pnl_Chart.Monitored_Value.Output3)

            Case Pnl_Chart.Monitored_Value.Output4
                Pnl_Chart.Init("D5212Q", "Output 4", " Time [s]", " Output [µA] ", Pnl_Chart.Monitored_Value.Output4)

        End Select


    End Sub

    ''' <summary>
    ''' Single handler for edit notifications from the input, output, alarm and fault-on-bus panels.
    ''' It does nothing while Star is False or while this control has no parent, so loading from the
    ''' module does not mark the configuration as changed. Otherwise it sets AnyChange, updates the
    ''' title and reapplies the chart setup.
    ''' </summary>
    Private Sub OnAnyChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pnl_Input1.OnAnyChange, Pnl_Input3.OnAnyChange, Pnl_Input4.OnAnyChange, Pnl_Input2.OnAnyChange, Pnl_Fault_on_bus1.OnAnyChange, Pnl_Alarm1.OnAnyChange, Pnl_Output4.OnAnyChange, Pnl_Output3.OnAnyChange, Pnl_Output2.OnAnyChange, Pnl_Output1.OnAnyChange

        If Star = False Then Return
        If IsNothing(Me.Parent) Then Return

        AnyChange = True
        MainForm.UpdateTitle()

        ChartUpdating()

    End Sub
    ''' <summary>
    ''' When another quantity is chosen for the chart, its series is seeded with the latest cached
    ''' reading before ChartUpdating sets the titles and axes. Before the first tick, those cached
    ''' values are still Nothing for inputs and 0 for outputs.
    ''' </summary>
    Private Sub MonitoredValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pnl_Chart.MonitoringChange

        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input1 Then Pnl_Chart.Series_initialization(In1Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input2 Then Pnl_Chart.Series_initialization(In2Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input3 Then Pnl_Chart.Series_initialization(In3Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Input4 Then Pnl_Chart.Series_initialization(In4Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output1 Then Pnl_Chart.Series_initialization(Out1Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output2 Then Pnl_Chart.Series_initialization(Out2Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output3 Then Pnl_Chart.Series_initialization(Out3Value)
        If Pnl_Chart._MonitoredValue = Pnl_Chart.Monitored_Value.Output4 Then Pnl_Chart.Series_initialization(Out4Value)

        ChartUpdating()
    End Sub

#End Region

#Region "Lock and Unlock Module"


    ''' <summary>
    ''' Asks each editing panel to run its Parameters_check, in the same panel order as Check.
    ''' </summary>
    Private Sub Parameters_check()

        Pnl_Input1.Parameters_check()
        Pnl_Input2.Parameters_check()
        Pnl_Input3.Parameters_check()
        Pnl_Input4.Parameters_check()
        Pnl_Output1.Parameters_check()
        Pnl_Output2.Parameters_check()
        Pnl_Output3.Parameters_check()
        Pnl_Output4.Parameters_check()
        Pnl_Alarm1.Parameters_check()

    End Sub

    ''' <summary>
    ''' Enables or disables the nine editing panels together; TimerStart disables them and TimerStop
    ''' enables them. In DebugMode the calibration and debug panels are forced on in both cases.
    ''' Outside DebugMode they are left as they were.
    ''' </summary>
    Private Sub Pnl_Status(ByVal _Enabled As Boolean)

        Pnl_Input1.Enabled = _Enabled
        Pnl_Input2.Enabled = _Enabled
        Pnl_Input3.Enabled = _Enabled
        Pnl_Input4.Enabled = _Enabled
        Pnl_Output1.Enabled = _Enabled
        Pnl_Output2.Enabled = _Enabled
        Pnl_Output3.Enabled = _Enabled
        Pnl_Output4.Enabled = _Enabled
        Pnl_Alarm1.Enabled = _Enabled
        If DebugMode = True Then
            Pnl_Calibration.Enabled = True
            Pnl_Debug.Enabled = True
        End If
    End Sub

#End Region

#Region "Tab and Chart Visibility"
    ''' <summary>
    ''' Restores hidden tabs according to the global mode flags. In DebugMode, ArrTabs indices 1 and
    ''' 0 put back Calibration and then Debug, in that order, at the end of Main_Tab. In TestPhase
    ''' the main tabs are detached and appended to ArrTabs at index 2 and above. Calibration and
    ''' Debug are then shown again from indices 1 and 0, and Secondary_Tab is hidden.
    ''' </summary>
    Public Sub Tab_Visibility()

        If DebugMode = True Then
            UnHideTab(TabEnum.Calibration)
            UnHideTab(TabEnum.Debug)
        End If
        If TestPhase = True Then
            HideTab(Me.Tab_Configuration)
            HideTab(Me.Tab_Monitor)
            HideTab(Me.Tab_Data_Logger)
            HideTab(Me.Tab_Debug)
            HideTab(Me.Tab_Calibration)
            UnHideTab(TabEnum.Calibration)
            UnHideTab(TabEnum.Debug)
            Secondary_Tab.Visible = False
        End If

    End Sub

#End Region


End Class
