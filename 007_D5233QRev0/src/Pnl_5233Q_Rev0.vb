Imports System.IO
Imports CommonDll

''' <summary>
''' The D5233Q (and D5232Q) panel: four OutputCtrl on the configuration words of D5233QVars. A read
''' shows the words on the controls; a write puts the controls into the words, sends them and then
''' the store command. No file of the first commit gives the bits of InputConfig (register 800):
''' the panel hands bit n to every output as input n's _InputCfg (1: the input is in logic).
''' </summary>
Public Class Pnl_5233Q_Rev0

    Public Sub New(ByVal frm As Form)
        InitializeComponent()
        MainForm = frm
        ' Output n follows input n, as the default table says, until a read or a file says more.
        For n = 0 To 3
            Outs(n)._Title = "Output " & (n + 1)
            Outs(n)._InputCfg = New Integer(4) {}
            Outs(n).Initialization()
            Outs(n)._Outputfunction = n
        Next
    End Sub

    Private ReadOnly Property Outs As OutputCtrl()
        Get
            Return {Out1, Out2, Out3, Out4}
        End Get
    End Property

    Private ReadOnly Property OutsCfg As Modbus_Vars.VarUshort()
        Get
            With D5233Info.ConfigInfo
                Return {.Out1_Cfg, .Out2_Cfg, .Out3_Cfg, .Out4_Cfg}
            End With
        End Get
    End Property

    Public Function ReadFromModule() As Boolean
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not General.ModbusCfg.ReadSerial() OrElse Not D5233Info.ConfigInfo.Read() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        VarsToScreen()
        General.ReadModule = True
        Return True
    End Function

    Public Function WriteToModule() As Boolean
        If Not CheckedVarsFromScreen() Then Return False
        General.Star = False
        General.ModuleFileName = ""
        MainForm.UpdateTitle()
        If Not D5233Info.ConfigInfo.Write() OrElse Not D5233Info.EepromStore.Write() Then
            ASCII.MsgError("Communication Error")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The file holds the output table, the configuration words and the tags, in this order.
    ''' </summary>
    Public Function WriteToFile(ByVal bw As BinaryWriter) As Boolean
        If Not CheckedVarsFromScreen() Then Return False
        Try
            With D5233Info.ConfigInfo
                For t = 0 To 3
                    bw.Write(CInt(.Outs_TBL.value(0, t)))
                Next
                For Each v In OutsCfg.Concat({.InputConfig, .Configurator})
                    v.WriteToFile(bw)
                Next
                .BusFltCfg.WriteToFile(bw)
                For Each tg In {.TagI, .TagII, .TagIII, .TagIV}
                    tg.WriteToFile(bw)
                Next
            End With
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Function ReadFromFile(ByVal br As BinaryReader) As Boolean
        Try
            With D5233Info.ConfigInfo
                For t = 0 To 3
                    .Outs_TBL.value(0, t) = br.ReadInt32
                Next
                For Each v In OutsCfg.Concat({.InputConfig, .Configurator})
                    v.ReadFromFile(br)
                Next
                .BusFltCfg.ReadFromFile(br)
                For Each tg In {.TagI, .TagII, .TagIII, .TagIV}
                    tg.ReadFromFile(br)
                Next
            End With
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Public Sub ReadFromFile()
        VarsToScreen()
        MainForm.UpdateTitle()
        General.Star = True
    End Sub

    Public Sub VarsToScreen()
        Dim InCfg = D5233Info.ConfigInfo.InputConfig.value
        For n = 0 To 3
            Outs(n)._InputCfg = Enumerable.Range(0, 5).Select(Function(i) (InCfg >> i) And 1).ToArray()
            Outs(n)._Out_var = OutsCfg(n).value
            Outs(n).Out(n + 1)
        Next
    End Sub

    ''' <summary>
    ''' Puts each output's controls into its configuration word and the output table. False at an
    ''' output set to cumulative fault with no input ticked, whose word then holds no input.
    ''' </summary>
    Public Function VarsFromScreen() As Boolean
        For n = 0 To 3
            If Not Outs(n).Read_Out_Cfg() Then Return False
            OutsCfg(n).value = Outs(n)._Out_var
        Next
        Return True
    End Function

    Private Function CheckedVarsFromScreen() As Boolean
        If VarsFromScreen() Then Return True
        ASCII.MsgError("Cumulative fault: tick at least one input.")
        Return False
    End Function

    Public Function ModuleEepromStore() As Boolean
        Return D5233Info.EepromStore.Write()
    End Function

    Public Function ModBusWriteToSerial() As Boolean
        Return General.ModbusCfg.WriteSerial()
    End Function

    Public Function MBus_initializtion() As Boolean
        Return D5233Info.EepromStore.MBus_Reset()
    End Function

    ''' <summary>
    ''' This panel has no data logger, so there is no record to save.
    ''' </summary>
    Public Function SaveCsvFile(ByVal FName As String) As Boolean
        Return False
    End Function

    Private Function ReportRows() As List(Of String())
        Dim rows As New List(Of String())
        For Each o In Outs
            Dim cfg = o._OutCfg
            rows.Add({o._Title, o.CB_OutputFunction.Text & cfg.outFunction})
            rows.Add({"Condition", cfg.condition})
            rows.Add({"Fault", If(cfg.fltRepeater, "Fault repeater", cfg.fault)})
        Next
        Return rows
    End Function

    Public Sub DocPreview(ByVal parent As Form)
        Call New ReportPrint(ReportRows()).Preview(parent)
    End Sub

    Public Sub DocPrint()
        Call New ReportPrint(ReportRows()).Print()
    End Sub

End Class
