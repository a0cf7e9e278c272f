Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CommonDll

''' <summary>
''' The D5233Q panel (007) and the D5240T panel (016) as SWC5090 joins them: created with the main
''' form, added to it and shown, then driven late bound.
''' </summary>
Public Class D5233D5240Tests

    ''' <summary>
    ''' Each call makes its own MainForm, so panels never share a host. make receives the form as
    ''' the panel's owner, and the panel is added and shown before it is returned as Object for
    ''' late-bound use.
    ''' </summary>
    Friend Shared Function Show(ByVal make As Func(Of Form, Control)) As Object
        Dim f As New D5274D5060Tests.MainForm
        Dim p = make(f)
        f.Controls.Add(p)
        f.Show()
        Return p
    End Function

    ''' <summary>
    ''' Searches all descendants and returns the first match. An empty result makes the index throw,
    ''' so a renamed control fails the test at this point.
    ''' </summary>
    Friend Shared Function Shown(ByVal p As Control, ByVal name As String) As Control
        Return p.Controls.Find(name, True)(0)
    End Function

    Friend Shared Function Defaults(ByVal file As String) As String
        ' Goes four levels up from the test assembly's base directory to the source tree's
        ' Defaults folder, so changing how deep the build output sits breaks every default-file
        ' test.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../004_SWC5090/src/Defaults", file)
    End Function

    ''' <summary>
    ''' An ASCII configuration file as SWC5090 writes it (FormMain.ConfigFileWrite).
    ''' </summary>
    Friend Shared Function SaveConfiguration(ByVal p As Object) As String
        ' The temporary file belongs to the caller, which deletes it.
        Dim file = Path.GetTempFileName()
        Using bw As New BinaryWriter(IO.File.Open(file, FileMode.Create))
            ' Key, model string, module identity, Modbus settings, then the panel:
            ' ReadConfiguration reads back in exactly this order. It discards the model string, so
            ' the literal here is never checked.
            bw.Write(General.ConfigFileKey)
            bw.Write("model")
            ' And evaluates both writes even if the first one fails.
            Assert.True(General.ModuleInfo.WriteToFile(bw) And General.ModbusInfo.WriteToFile(bw))
            Assert.True(p.WriteToFile(bw))
        End Using
        Return file
    End Function

    ''' <summary>
    ''' SWC5090's read of an ASCII configuration file: the key, the model, the identity and the
    ''' Modbus settings, then the panel's part.
    ''' </summary>
    Friend Shared Function ReadConfiguration(ByVal p As Object, ByVal file As String) As Boolean
        Using br As New BinaryReader(IO.File.OpenRead(file))
            ' A wrong key fails here, before anything else is read.
            Assert.Equal(General.ConfigFileKey, br.ReadString())
            br.ReadString()
            ' AndAlso stops at the first failed part, so the panel never reads from a stream left
            ' misaligned.
            Return General.ModuleInfo.ReadFromFile(br) AndAlso General.ModbusInfo.ReadFromFile(br) AndAlso p.ReadFromFile(br)
        End Using
    End Function

    Private Shared Function D5233Q() As Object
        Return Show(Function(f) New D5233Q_Rev0.Pnl_5233Q_Rev0(f))
    End Function

    ''' <summary>
    ''' Outputs are named Out1 to Out4. The Control returned by Shown is converted implicitly to
    ''' OutputCtrl.
    ''' </summary>
    Private Shared Function Output(ByVal p As Object, ByVal n As Integer) As D5233Q_Rev0.OutputCtrl
        Return Shown(p, "Out" & n)
    End Function

    ''' <summary>
    ''' Output n as its controls show it: function index, condition, fault, fault repeater and the
    ''' inputs of a cumulative fault.
    ''' </summary>
    Private Shared Function State(ByVal p As Object, ByVal n As Integer) As String
        ' Combines the index shown by the function combo with the fields held in _OutCfg.
        ' outFunction stays empty unless the output is a cumulative fault.
        Dim o = Output(p, n)
        With o._OutCfg
            Return CType(Shown(o, "CB_OutputFunction"), ComboBox).SelectedIndex & "|" & .condition & "|" & .fault & "|" & .fltRepeater & "|" & .outFunction
        End With
    End Function

    <Fact>
    Public Sub D5233QModuleReadFillsOutputsAndWriteStoresThem()
        Using m As New StandIn("modbus1", inst:=17, hw:=1)
            m.OpenModbus()
            ' Table entries (registers 1000..1003), then configuration words (1004..1007): input 3
            ' with an Open fault; cumulative fault of In 1 and In 4, Open in normal condition;
            ' input 3 ignoring faults; fault repeater of input 4, Open in normal condition.
            Dim words() As UShort = {4, 0, 4, 0, &H104, &H309, 0, &H308}
            ' Each address passed is one above the register number used in the comment, the same
            ' offset the read-back applies with reg.Addr + 1.
            For i = 0 To 7
                Assert.True(MBus.WriteUShort(1, 1001 + i, words(i)))
            Next
            Dim p = D5233Q()
            Assert.True(p.ReadFromModule())
            ' Each entry is index|condition|fault|repeater|inputs for outputs 1 to 4. Output 2's
            ' function index 4 is the cumulative fault, with inputs " ,In 1 ,In 4".
            Assert.Equal({"2|Closed|Open|False|", "4|Open|Closed|False| ,In 1 ,In 4", "2|Closed|Ignore fault|False|", "3|Open|Closed|True|"},
                         Enumerable.Range(1, 4).Select(Function(n) State(p, n)))
            ' Only output 3 changes. Its word goes from 0 to 4 in register 1006, while 1004, 1005
            ' and 1007 keep the values seeded above, and register 100 is expected to hold 7 after
            ' the write.
            Output(p, 3)._Fault = 2
            Assert.True(p.WriteToModule())
            Dim w As UShort
            ' Anonymous types pair each register with the word expected there after the write.
            For Each reg In {New With {.Addr = 1004, .Word = &H104}, New With {.Addr = 1005, .Word = &H309},
                             New With {.Addr = 1006, .Word = 4}, New With {.Addr = 1007, .Word = &H308}, New With {.Addr = 100, .Word = 7}}
                Assert.True(MBus.ReadUShort(1, reg.Addr + 1, ModbusServices.Cmd_enum.ReadHoldingRegisters, w))
                Assert.Equal(reg.Word, CInt(w))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub D5233QFileRoundTrip()
        Dim p = D5233Q()
        Dim o = Output(p, 1)
        ' Function, condition and fault are all set to 1. Only function and fault are reset after
        ' the write, and the expected state "1|Open|Open|False|" shows that all three came back.
        o._Outputfunction = 1
        o._Condition = 1
        o._Fault = 1
        Dim ms As New MemoryStream
        Assert.True(p.WriteToFile(New BinaryWriter(ms)))
        o._Outputfunction = 0
        o._Fault = 0
        ' Copies the zeros from the screen into the panel's variables, so the later match proves
        ' the file restored them.
        Assert.True(p.VarsFromScreen())
        Assert.True(p.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray()))))
        p.ReadFromFile()
        Assert.Equal("1|Open|Open|False|", State(p, 1))
    End Sub

    <Fact>
    Public Sub D5233QCumulativeFaultWithoutInputIsRefused()
        Dim p = D5233Q()
        ' Index 4 is the cumulative fault. With no input chosen for it, the write is expected to
        ' be refused with a message.
        Output(p, 2)._Outputfunction = 4
        Using d As New Dialogs
            Assert.False(p.WriteToFile(New BinaryWriter(New MemoryStream)))
            Assert.Contains("Cumulative fault", String.Join("|", d.Texts))
        End Using
    End Sub

    <Fact>
    Public Sub D5233QReadWithoutAnswerFails()
        Using m As New StandIn("none")
            ' With the "none" StandIn, the read is expected to fail and to report a communication
            ' error.
            m.OpenModbus(200)
            Dim p = D5233Q()
            Using d As New Dialogs
                Assert.False(p.ReadFromModule())
                Assert.Contains("Communication Error", String.Join("|", d.Texts))
            End Using
        End Using
    End Sub

    Private Shared Function D5240T() As Object
        Return Show(Function(f) New D5240T_Rev0.Pnl_5240T(f))
    End Function

    <Fact>
    Public Sub D5240TOfflineLoadOfTheDefaultFile()
        Dim p = D5240T()
        p.Load_ModuleD5240T()
        p.VariablesInitialization()
        ' The address is set to 9 before the read, so the expected "address 1" proves that the
        ' file set it.
        General.ModbusInfo.address.value = 9
        Assert.True(ReadConfiguration(p, Defaults("Rev0/D5240T.cfg")))
        p.VarsToScreen()
        Assert.Equal(CUInt(General.ModelTypes.D5240T), General.ModuleInfo.instcode.value)
        Assert.Equal("Modbus: address 1, 4800 baud, no parity 1 stop bit", Shown(p, "LB_Modbus").Text)
    End Sub

    <Fact>
    Public Sub D5240TAdvancedOptionsShowAndHideTheAcceptanceTest()
        Dim p = D5240T()
        Dim tabs As TabControl = Shown(p, "TabControl1")
        Assert.False(tabs.TabPages.ContainsKey("Tab_Test"))
        ' Turning the advanced options on adds the Tab_Test page, and turning them off removes it;
        ' the page's instructions are expected in Italian.
        p.Advanced_options(True)
        Assert.True(tabs.TabPages.ContainsKey("Tab_Test"))
        Assert.StartsWith("1. Tensione a vuoto", Shown(p, "T_instructions").Text)
        p.Advanced_options(False)
        Assert.False(tabs.TabPages.ContainsKey("Tab_Test"))
    End Sub

    <Fact>
    Public Sub D5240TFileRoundTrip()
        Dim p = D5240T()
        p.VariablesInitialization()
        ' Baud code 3 is saved. After the reload it is expected to show as 38400 baud, together
        ' with address 7.
        General.ModbusInfo.address.value = 7
        General.ModbusInfo.baudrate.value = 3
        Dim file = SaveConfiguration(p)
        ' Reinitializes before the read, so the address and baud shown can only come from the
        ' file.
        p.VariablesInitialization()
        Assert.True(ReadConfiguration(p, file))
        p.ReadFromFile()
        Assert.Equal("Modbus: address 7, 38400 baud, no parity 1 stop bit", Shown(p, "LB_Modbus").Text)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub D5240TReadWithoutModuleFails()
        Dim p = D5240T()
        Using d As New Dialogs
            Assert.False(p.ReadFromModule())
            Assert.Contains("Communication Error", String.Join("|", d.Texts))
        End Using
    End Sub

End Class
