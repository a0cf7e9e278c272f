''' <summary>
''' The screen of the D5264S strain-gauge module that its two panels share: the Modbus one (002's
''' Pnl_5264_Rev6, on 003's registers) and the ASCII one (018's Pnl_5264_Rev1_2, on 018's). Each
''' hands in its configuration set, which this screen reads and sets by the names both sets share,
''' and sends and stores it its own way. The input range is kept in In_Min_Range: 0 for unipolar,
''' the negated maximum for bipolar. The output type is the index of Parameters' output lists kept
''' in Output_Source_Switch.
''' </summary>
Public MustInherit Class Pnl_5264

    Protected MainForm As Object
    Private ReadOnly Config As Object
    Private HiddenTabs As New List(Of TabPage)

    ''' <summary>
    ''' The maximum of the user range in divisions; the strain-gauge calibration scales the
    ''' reference by it.
    ''' </summary>
    Public Property Range As Long

    Protected Sub New(ByVal frm As Form, ByVal configuration As Object)
        InitializeComponent()
        MainForm = frm
        Config = configuration
    End Sub

    Private Sub Pnl_5264_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Params.Field_initialization()
        HiddenTabs.Add(Tab_Debug)
        TabControl1.TabPages.Remove(Tab_Debug)
        TextBoxes_refresh()
    End Sub

    Public Sub UnHideTabPageD5264S(ByVal ShowTab As Integer)
        TabControl1.TabPages.Add(HiddenTabs(ShowTab))
    End Sub

#Region "Input range and output type"

    ''' <summary>
    ''' 1 selects the unipolar range, 0 the bipolar one (the values of Parameters.InputRange).
    ''' </summary>
    Public Sub Input_Range(ByVal InRange As Integer)
        Params.InRange = InRange
        Config.In_Min_Range.value = If(Params.InRange = Parameters.InputRange.Unpiolar, 0, -Config.In_Max_Range.value)
    End Sub

    ''' <summary>
    ''' Sends the chosen range to the module before an acquisition.
    ''' </summary>
    Public MustOverride Function InputRange() As Boolean

    ''' <summary>
    ''' Fills the output-type list of the chosen range, keeping the chosen entry.
    ''' </summary>
    Public Sub TextBoxes_refresh()
        Dim index As Integer = CB_Output_Type.SelectedIndex
        CB_Output_Type.Items.Clear()
        CB_Output_Type.Items.AddRange(If(Params.InRange = Parameters.InputRange.Unpiolar, Params.Unipolar_Output_Parameters, Params.Bipolar_Output_Parameters))
        CB_Output_Type.SelectedIndex = index
    End Sub

#End Region

#Region "Vars <> Screen"

    Public Overridable Sub VarsToScreen()
        TXT_In_Max_user_range.Text = Config.In_Max_Range.value
        TXT_In_UpScale.Text = Config.In_Up_Scale.value
        Range = Config.In_Max_Range.value
        Params.InRange = If(Config.In_Min_Range.value < 0, Parameters.InputRange.Bipolar, Parameters.InputRange.Unpiolar)
        TextBoxes_refresh()
        CB_Output_Type.SelectedIndex = If(Config.Output_Source_Switch.value < CB_Output_Type.Items.Count, Config.Output_Source_Switch.value, -1)
    End Sub

    Public Sub VarsFromScreen()
        Config.In_Max_Range.value = CInt(TXT_In_Max_user_range.Text)
        Config.In_Up_Scale.value = CInt(TXT_In_UpScale.Text)
        Input_Range(Params.InRange)
        If CB_Output_Type.SelectedIndex >= 0 Then
            Config.Output_Source_Switch.value = CB_Output_Type.SelectedIndex
            ' The first half of each list sinks, the second sources.
            Params.setOutputType = CB_Output_Type.SelectedIndex \ 3
        End If
    End Sub

#End Region

#Region "Module"

    ''' <summary>
    ''' The module's Modbus settings: General.ModbusCfg over Modbus, General.ModbusInfo over ASCII.
    ''' </summary>
    Protected MustOverride Function ModbusSettings() As Object

    ''' <summary>
    ''' Reads the configuration and the calibration; the sub-panels call it after a calibration.
    ''' </summary>
    Public MustOverride Function ReadFromSerial() As Boolean

    ''' <summary>
    ''' Sends the configuration.
    ''' </summary>
    Public MustOverride Function WriteToSerial() As Boolean

    Public MustOverride Function ModuleEepromStore() As Boolean

    Public Function ReadFromModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not (ModbusSettings().ReadSerial() AndAlso ReadFromSerial()) Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        VarsToScreen()
        General.ReadModule = True
        Return True
    End Function

    Public Function WriteToModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        VarsFromScreen()
        If Not (WriteToSerial() AndAlso ModuleEepromStore()) Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        Return True
    End Function

    Public Function ModBusWriteToSerial() As Boolean
        Return ModbusSettings().WriteSerial()
    End Function

    Public Sub Load_Module()
        General.ModuleFileName = ""
        General.ReadModule = True
        General.Star = True
    End Sub

#End Region

#Region "Files and report"

    Public Function ReadFromFile(ByVal br As IO.BinaryReader) As Boolean
        Return ForEachVar(Config, "ReadFromFile", br)
    End Function

    Public Function ReadFromFile() As Boolean
        VarsToScreen()
        MainForm.UpdateTitle()
        General.Star = True
        Return True
    End Function

    Public Function WriteToFile(ByVal bw As IO.BinaryWriter) As Boolean
        Return ForEachVar(Config, "WriteToFile", bw)
    End Function

    ''' <summary>
    ''' The panel keeps no data log: there is nothing to save.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Boolean
        Return False
    End Function

    Public Sub DocPreview(ByVal parent As Form)
        Call New ConfigReport(Config).Preview(parent)
    End Sub

    Public Sub DocPrint()
        Call New ConfigReport(Config).Print()
    End Sub

#End Region

    Public Sub TmStartStop()
        D5264S_Timer.Enabled = Not D5264S_Timer.Enabled
        BT_Start.Text = If(D5264S_Timer.Enabled, "Stop", "Start")
    End Sub

    Private Sub BT_Start_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BT_Start.Click
        TmStartStop()
    End Sub

End Class
