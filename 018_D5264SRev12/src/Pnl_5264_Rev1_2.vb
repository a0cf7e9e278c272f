''' <summary>
''' The D5264S strain-gauge module over the ASCII link (software 3; SWC5090 points revisions 0 and 2
''' here too). Its registers are this part's D5264S_Vars, its limits and output lists 003's
''' Parameters; it hosts this part's Pnl_strain_calibration. As on the Modbus panel (002), the
''' input range is kept in In_Min_Range (0 unipolar, the negated maximum bipolar) and the output
''' type is the index of the output list kept in Output_Source_Switch.
''' </summary>
Public Class Pnl_5264_Rev1_2

    Private MainForm As Object
    Private HiddenTabs As New List(Of TabPage)

    ''' <summary>
    ''' The maximum of the user range in divisions; the strain-gauge calibration scales the
    ''' reference by it.
    ''' </summary>
    Public Property Range As Long

    Public Sub New(ByVal frm As Form)
        InitializeComponent()
        MainForm = frm
        Pnl_strain_calibration._Parent = Me
    End Sub

    Private Sub Pnl_5264_Rev1_2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Params.Field_initialization()
        HiddenTabs.Add(Tab_Debug)
        TabControl1.TabPages.Remove(Tab_Debug)
        TextBoxes_refresh()
    End Sub

    Public Sub UnHideTabPageD5264S(ByVal ShowTab As Integer)
        TabControl1.TabPages.Add(HiddenTabs(ShowTab))
    End Sub

    ''' <summary>
    ''' 1 selects the unipolar range, 0 the bipolar one (the values of Parameters.InputRange).
    ''' </summary>
    Public Sub Input_Range(ByVal InRange As Integer)
        Params.InRange = InRange
        D5264S.ConfigInfo.In_Min_Range.value = If(Params.InRange = Parameters.InputRange.Unpiolar, 0, -D5264S.ConfigInfo.In_Max_Range.value)
    End Sub

    ''' <summary>
    ''' Sends the chosen range to the module before an acquisition.
    ''' </summary>
    Public Function InputRange() As Boolean
        Input_Range(Params.InRange)
        Return D5264S.ConfigInfo.In_Min_Range.WriteToSerial()
    End Function

    ''' <summary>
    ''' Fills the output-type list of the chosen range, keeping the chosen entry.
    ''' </summary>
    Public Sub TextBoxes_refresh()
        Dim index As Integer = CB_Output_Type.SelectedIndex
        CB_Output_Type.Items.Clear()
        CB_Output_Type.Items.AddRange(If(Params.InRange = Parameters.InputRange.Unpiolar, Params.Unipolar_Output_Parameters, Params.Bipolar_Output_Parameters))
        CB_Output_Type.SelectedIndex = index
    End Sub

    Public Sub VarsToScreen()
        TXT_In_Max_user_range.Text = D5264S.ConfigInfo.In_Max_Range.value
        TXT_In_UpScale.Text = D5264S.ConfigInfo.In_Up_Scale.value
        TXT_In_first_Meas.Text = D5264S.CalibInfo.In_First_Meas.value
        TXT_In_second_Meas.Text = D5264S.CalibInfo.In_Second_Meas.value
        Range = D5264S.ConfigInfo.In_Max_Range.value
        Params.InRange = If(D5264S.ConfigInfo.In_Min_Range.value < 0, Parameters.InputRange.Bipolar, Parameters.InputRange.Unpiolar)
        TextBoxes_refresh()
        CB_Output_Type.SelectedIndex = If(D5264S.ConfigInfo.Output_Source_Switch.value < CB_Output_Type.Items.Count, D5264S.ConfigInfo.Output_Source_Switch.value, -1)
    End Sub

    Public Sub VarsFromScreen()
        D5264S.ConfigInfo.In_Max_Range.value = CInt(TXT_In_Max_user_range.Text)
        D5264S.ConfigInfo.In_Up_Scale.value = CInt(TXT_In_UpScale.Text)
        Input_Range(Params.InRange)
        If CB_Output_Type.SelectedIndex >= 0 Then
            D5264S.ConfigInfo.Output_Source_Switch.value = CB_Output_Type.SelectedIndex
            ' The first half of each list sinks, the second sources.
            Params.setOutputType = CB_Output_Type.SelectedIndex \ 3
        End If
    End Sub

    ''' <summary>
    ''' Reads the configuration and the calibration; the strain-gauge calibration calls it after
    ''' writing.
    ''' </summary>
    Public Function ReadFromSerial() As Boolean
        Return D5264S.ConfigInfo.Read() AndAlso D5264S.CalibInfo.Read()
    End Function

    Public Function ReadFromModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not (General.ModbusInfo.ReadSerial() AndAlso ReadFromSerial()) Then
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
        If Not (D5264S.ConfigInfo.Write() AndAlso D5264S.EepromStore.Write()) Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        Return True
    End Function

    Public Sub Load_Module()
        General.ModuleFileName = ""
        General.ReadModule = True
        General.Star = True
    End Sub

    Public Function ModuleEepromStore() As Boolean
        Return D5264S.EepromStore.Write()
    End Function

    Public Function ModBusWriteToSerial() As Boolean
        Return General.ModbusInfo.WriteSerial()
    End Function

    Public Function ReadFromFile(ByVal br As IO.BinaryReader) As Boolean
        Return ForEachVar(D5264S.ConfigInfo, "ReadFromFile", br)
    End Function

    Public Function ReadFromFile() As Boolean
        VarsToScreen()
        MainForm.UpdateTitle()
        General.Star = True
        Return True
    End Function

    Public Function WriteToFile(ByVal bw As IO.BinaryWriter) As Boolean
        Return ForEachVar(D5264S.ConfigInfo, "WriteToFile", bw)
    End Function

    ''' <summary>
    ''' The panel keeps no data log: there is nothing to save.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Boolean
        Return False
    End Function

    Public Sub DocPreview(ByVal parent As Form)
        Call New ConfigReport(D5264S.ConfigInfo).Preview(parent)
    End Sub

    Public Sub DocPrint()
        Call New ConfigReport(D5264S.ConfigInfo).Print()
    End Sub

    Public Sub TmStartStop()
        D5264S_Timer.Enabled = Not D5264S_Timer.Enabled
        BT_Start.Text = If(D5264S_Timer.Enabled, "Stop", "Start")
    End Sub

    Private Sub BT_Start_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BT_Start.Click
        TmStartStop()
    End Sub

    ''' <summary>
    ''' Shows the input in divisions; a failed read stops the scanning before the error is shown.
    ''' </summary>
    Private Sub D5264S_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles D5264S_Timer.Tick
        If D5264S.InputInfo.ReadFromSerial() Then
            TXT_In_Value.Text = D5264S.InputInfo.Input_User_Value.value
        Else
            TmStartStop()
            ASCII.MsgError("Communication Error")
        End If
    End Sub

End Class
