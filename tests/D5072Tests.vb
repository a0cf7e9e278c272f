Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CommonDll

''' <summary>
''' The D5072 family panels (012, 011, 001) as SWC5090 joins them: created with the main form,
''' added to it and shown, then driven late bound.
''' </summary>
Public Class D5072Tests

    Private Shared Function Panel(ByVal part As Integer) As Object
        Dim f As New D5274D5060Tests.MainForm
        Dim p As Object
        Select Case part
            Case 12 : p = New D5072_73_Rev3.Pnl_D5072_Rev3(f)
            Case 11 : p = New D5072SD_087_Rev3.Pnl_D5072SD_087_Rev3(f)
            Case Else : p = New D5072SD_096_Rev5.Pnl_D5072SD_096_Rev5(f)
        End Select
        p.Load_ModuleD5072S()
        f.Controls.Add(p)
        f.Show()
        Return p
    End Function

    ''' <summary>What the user enters on channel 1: the first sensor, a tag and the burnout choice.</summary>
    Private Shared Sub Enter(ByVal p As Object, ByVal tag As String, ByVal burnout As Integer)
        p.Pnl_Input1._SensorType = 0
        p.Pnl_Input1._Tag = tag
        p.Pnl_Input1._BurnoutType = burnout
    End Sub

    <Theory, InlineData(12), InlineData(11), InlineData(1)>
    Public Sub FileRoundTripRestoresScreen(ByVal part As Integer)
        Dim p = Panel(part)
        Enter(p, "TT-101", 1)
        p.VarsFromScreen()
        Dim ms As New MemoryStream
        Using d As New Dialogs
            Assert.True(p.WriteToFile(New BinaryWriter(ms)))
        End Using
        Enter(p, "X", 0)
        p.VarsFromScreen()
        Assert.True(p.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray()))))
        p.ReadFromFile()
        Assert.Equal("TT-101", p.Pnl_Input1._Tag)
        Assert.Equal(1, CInt(p.Pnl_Input1._BurnoutType))
    End Sub

    ''' <summary>part: 12 (D5072S), 11 (-087) or 1 (-096), on a module of that option and revision.</summary>
    Private Shared Function OnModule(ByVal part As Integer) As StandIn
        Dim m As New StandIn("modbus1", inst:=3, opt:=If(part = 12, 0, If(part = 11, 1, 4)), sw:=If(part = 1, 5, 3), hw:=1)
        m.OpenModbus()
        Return m
    End Function

    <Theory, InlineData(12), InlineData(11), InlineData(1)>
    Public Sub ReadFromModuleFillsScreen(ByVal part As Integer)
        Dim p = Panel(part)
        Using m = OnModule(part)
            Assert.True(New Modbus_Vars.VarTag(700, "TT-101", ModbusServices.Cmd_enum.ReadHoldingRegisters).Write(1))
            Assert.True(New Modbus_Vars.VarUshort(903, 1, ModbusServices.Cmd_enum.ReadHoldingRegisters).Write(1))
            Assert.True(p.ReadFromModule())
        End Using
        Assert.Equal("TT-101", CStr(p.Pnl_Input1._Tag).Trim())
        Assert.Equal(1, CInt(p.Pnl_Input1._BurnoutType))
    End Sub

    <Theory, InlineData(12), InlineData(11), InlineData(1)>
    Public Sub WriteToModuleStoresScreen(ByVal part As Integer)
        Dim p = Panel(part)
        Enter(p, "TT-202", 1)
        Using m = OnModule(part)
            Assert.True(p.WriteToModule())
            Dim tag As New Modbus_Vars.VarTag(700, "", ModbusServices.Cmd_enum.ReadHoldingRegisters)
            Dim burnout As New Modbus_Vars.VarUshort(903, 0, ModbusServices.Cmd_enum.ReadHoldingRegisters)
            Assert.True(tag.Read(1) And burnout.Read(1))
            Assert.Equal("TT-202", tag.value.Trim())
            Assert.Equal(1US, burnout.value)
        End Using
    End Sub

    ''' <summary>
    ''' Monitor > Start with the Data Logger started on a D5072S: the panel's timer logs a row a
    ''' scan, with head 1's value (123.4 from register 1504) and an empty field for head 2, which a
    ''' D5072S does not run.
    ''' </summary>
    <Fact>
    Public Sub D5072SScanLogsRows()
        Dim p = Panel(12)
        Dim logger As Pnl_Logger = CType(p, Control).Controls.Find("Pnl_Logger", True)(0)
        Using m = OnModule(12), d As New Dialogs
            Assert.True(New Modbus_Vars.VarSLong(1504, 1234, ModbusServices.Cmd_enum.rdHldReg).Write(1))
            p.TabControl1.SelectedTab = logger.Parent
            logger.Btn_StartLogger.PerformClick()
            p.TimerStart()
            Dim t = Stopwatch.StartNew
            Do While logger.Rows.Count < 2 AndAlso t.ElapsedMilliseconds < 5000
                Application.DoEvents()
            Loop
            p.TimerStop()
            logger.Btn_StartLogger.PerformClick()
        End Using
        Assert.Equal(2, logger.Rows.Count)
        Assert.EndsWith(",123.4,", logger.Rows(1))
    End Sub

    ''' <summary>
    ''' A D5273S read with Load from device, a single-channel module on the D5072 panel: a tag typed
    ''' and Store to device lands in its Ch1Tag registers (700..), and Monitor > Start with the Data
    ''' Logger started shows and logs channel 1 (234.5 from register 1504).
    ''' </summary>
    <Fact>
    Public Sub D5273SStoresItsScreenAndScansItsChannel()
        Dim main = FileJobsTests.Main()
        Using m As New StandIn("modbus1", 5, 0, 5, 1), d As New Dialogs(DialogResult.Yes)
            main.BT_Read.PerformClick()
            Dim p = SWC5090.General.CurrentPanel
            p.Pnl_Input1._Tag = "TANKK"
            main.BT_Write.PerformClick()
            Dim tag As New Modbus_Vars.VarTag(700, "", ModbusServices.Cmd_enum.ReadHoldingRegisters)
            Assert.True(tag.Read(1) And New Modbus_Vars.VarSLong(1504, 2345, ModbusServices.Cmd_enum.rdHldReg).Write(1))
            Assert.Equal("TANKK", tag.value.Trim())
            Dim logger As Pnl_Logger = CType(p, Control).Controls.Find("Pnl_Logger", True)(0)
            Dim scan As Button = CType(p, Control).Controls.Find("BT_TimerStart_5072", True)(0)
            p.TabControl1.SelectedTab = scan.Parent
            scan.PerformClick()
            p.TabControl1.SelectedTab = logger.Parent
            logger.Btn_StartLogger.PerformClick()
            Dim t = Stopwatch.StartNew
            Do While logger.Rows.Count < 2 AndAlso t.ElapsedMilliseconds < 5000
                Application.DoEvents()
            Loop
            logger.Btn_StartLogger.PerformClick()
            p.TabControl1.SelectedTab = scan.Parent
            scan.PerformClick()
            Assert.Equal("234.5", p.Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text)
            Assert.Contains(",234.5,", logger.Rows(1))
        End Using
    End Sub

    ''' <summary>A user's pick in a combo: the item, then SelectionChangeCommitted.</summary>
    Friend Shared Sub Pick(ByVal root As Control, ByVal name As String, ByVal index As Integer)
        Dim box As ComboBox = root.Controls.Find(name, True)(0)
        box.SelectedIndex = index
        D5274D5060Tests.Raise(box, "OnSelectionChangeCommitted")
    End Sub

    ''' <summary>
    ''' Output 1's cable resistance fault, ticked for a 3-wire RTD on input 1, is cleared on the
    ''' screen and in the fault mask once input 1 becomes a thermocouple (it stayed ticked and set).
    ''' </summary>
    <Fact>
    Public Sub D5072SFaultTheSensorRulesOutIsCleared()
        Dim p = Panel(12)
        Dim faults As Object = CType(p.Pnl_Output1, Control).Controls.Find("Pnl_Faults", True)(0)
        Dim cable As CheckBox = faults.Controls.Find("CBOX_CableRes", True)(0)
        Pick(p.Pnl_Input1, "CB_SensorFamily", 1)
        Pick(p.Pnl_Input1, "CB_SensorConnection", 1)
        Pick(p.Pnl_Input1, "CB_SensorType", 0)
        D5274D5060Tests.Raise(cable, "OnClick")
        Assert.Equal({True, &H40}, {cable.Checked, faults._FaultMask And &H40})
        Pick(p.Pnl_Input1, "CB_SensorFamily", 0)
        Pick(p.Pnl_Input1, "CB_SensorType", 0)
        Assert.Equal({False, 0}, {cable.Checked, faults._FaultMask And &H40})
    End Sub

    ''' <summary>
    ''' A Callendar-Van Dusen box left empty or holding only a sign keeps the value stored and shows
    ''' it again when it loses focus (the conversion threw).
    ''' </summary>
    <Fact>
    Public Sub CallendarVanDusenBoxLeftEmptyKeepsItsValue()
        Dim cvd As Control = Panel(12).Pnl_CallendarVanDusen
        For Each name In {"TXT_CVD_COEFF_A", "TXT_CVD_COEFF_R0", "TXT_CVD_MINSPAN"}
            Dim box = cvd.Controls.Find(name, True)(0)
            box.Text = "12"
            D5274D5060Tests.Raise(box, "OnLostFocus")
            Dim shown = box.Text
            box.Text = If(name.EndsWith("_A"), "-", "")
            D5274D5060Tests.Raise(box, "OnLostFocus")
            Assert.Equal(shown, box.Text)
        Next
    End Sub

    ''' <summary>Input 1's cable resistance and multiplier boxes left empty count as 0 (their check threw).</summary>
    <Theory, InlineData(12), InlineData(11)>
    Public Sub EmptiedInputBoxCountsAsZero(ByVal part As Integer)
        Dim input As Control = Panel(part).Pnl_Input1
        For Each name In {"TXT_CABLE_RESISTANCE", "TXT_MULTIPLIER"}
            Dim box = input.Controls.Find(name, True)(0)
            box.Text = ""
            D5274D5060Tests.Raise(box, "OnLostFocus")
        Next
        Assert.Equal(0.0F, CSng(CType(input, Object)._Multiplier))
    End Sub

    ''' <summary>Debug mode's forced input on a D5072S-096 takes a value below zero [mV] and writes it (1702).</summary>
    <Fact>
    Public Sub D5072S096ForcedInputBelowZeroIsWritten()
        Dim p As Control = Panel(1)
        Using m = OnModule(1)
            Dim debug As Control = p.GetType().GetProperty("Pnl_Output_Debug", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p)
            debug.Controls.Find("TXT_Forced_In1", True)(0).Text = "-1.5"
            D5274D5060Tests.Raise(debug.Controls.Find("BTN_In1_Forced", True)(0), "OnClick")
            Dim forced As New Modbus_Vars.VarSLong(1702, 0, ModbusServices.Cmd_enum.ReadHoldingRegisters)
            Assert.True(forced.Read(1))
            Assert.Equal(-1500L, forced.value)
        End Using
    End Sub

    <Theory, InlineData(12), InlineData(11), InlineData(1)>
    Public Sub ReadFromModuleWithoutModuleFails(ByVal part As Integer)
        Dim p = Panel(part)
        Using d As New Dialogs
            Assert.False(p.ReadFromModule())
            Assert.Contains("Communication Error", String.Join("|", d.Texts))
        End Using
    End Sub

End Class
