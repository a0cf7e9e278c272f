Imports System.IO
Imports System.Windows.Forms
Imports CommonDll
Imports Xunit

''' <summary>
''' The D5274S (013) and D5060S (009) panels as SWC5090 joins them: created with the main form,
''' added to it and shown, then driven late bound; the module is the stand-in (Modbus group 1).
''' </summary>
Public Class D5274D5060Tests

    Private Const Tag As String = "TT-274/INPUT-001"

    ''' <summary>The FormMain members these paths call late bound.</summary>
    Public Class MainForm
        Inherits Form
        Public Sub UpdateTitle() : End Sub
        Public Function ModuleCheck() As Boolean
            Return True
        End Function
        Public Sub ShowWaitingPanel(ByVal show As Boolean) : End Sub
        Public Sub SetStatusText(ByVal text As String) : End Sub
        Public Sub OdometerRunning(ByVal running As Boolean) : End Sub
        Public Sub DisableMenu() : End Sub
        Public Sub EnableMenu() : End Sub
    End Class

    ''' <summary>The panel SWC5090 creates for instrument code inst (20 D5274S, 21 D5060S).</summary>
    Private Shared Function Panel(ByVal inst As Integer) As Object
        Dim f As New MainForm
        Dim p As Object
        If inst = 20 Then p = New D5274S_Rev3.Pnl_D5274S_Rev3(f) Else p = New D5060S_Rev0.Pnl_D5060S_Rev0(f)
        f.Controls.Add(p)
        f.Show()
        Return p
    End Function

    ''' <summary>Puts distinct values on the screen (a = True) or others, and takes them in.</summary>
    Private Shared Sub SetScreen(ByVal p As Object, ByVal inst As Integer, ByVal a As Boolean)
        If inst = 20 Then
            p.Pnl_Input1._Tag = If(a, Tag, "X")
            p.Pnl_Output1._OutputDownScale = If(a, "3800.0", "4000.0")
        Else
            p.PnL_Output1._DFactor = If(a, "7", "0")
            p.PnL_Output1._OutDivider = If(a, 2, 0)
        End If
        p.VarsFromScreen()
    End Sub

    Private Shared Sub AssertScreen(ByVal p As Object, ByVal inst As Integer)
        If inst = 20 Then
            Assert.Equal(Tag, p.Pnl_Input1._Tag)
            Assert.Equal("3800.0", p.Pnl_Output1._OutputDownScale)
        Else
            Assert.Equal("7", CStr(p.PnL_Output1._DFactor))
            Assert.Equal(2, CInt(p.PnL_Output1._OutDivider))
        End If
    End Sub

    ''' <summary>The module registers of the values SetScreen(a = True) shows, holding them.</summary>
    Private Shared Function ModuleValues(ByVal inst As Integer) As Object()
        If inst = 20 Then Return {New Modbus_Vars.VarTag(400, Tag, ModbusServices.Cmd_enum.rdHldReg), New Modbus_Vars.VarULong(700, 38000, ModbusServices.Cmd_enum.rdHldReg)}
        Return {New Modbus_Vars.VarULong(710, 7, ModbusServices.Cmd_enum.ReadInputRegisters), New Modbus_Vars.VarULong(714, 2, ModbusServices.Cmd_enum.ReadInputRegisters)}
    End Function

    <Theory, InlineData(20), InlineData(21)>
    Public Sub ReadFromModuleFillsScreen(ByVal inst As Integer)
        Using m As New StandIn("modbus1", inst:=inst), d As New Dialogs
            m.OpenModbus()
            For Each v In ModuleValues(inst)
                Assert.True(v.Write(1))
            Next
            Dim p = Panel(inst)
            SetScreen(p, inst, False)
            Assert.True(p.ReadFromModule())
            AssertScreen(p, inst)
        End Using
    End Sub

    <Theory, InlineData(20), InlineData(21)>
    Public Sub WriteToModuleStoresScreen(ByVal inst As Integer)
        Using m As New StandIn("modbus1", inst:=inst), d As New Dialogs
            m.OpenModbus()
            Dim p = Panel(inst)
            SetScreen(p, inst, True)
            Assert.True(p.WriteToModule())
            For Each v In ModuleValues(inst)
                Dim screen = v.value
                v.value = Nothing
                Assert.True(v.Read(1))
                Assert.Equal(screen, v.value)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The Monitor tab's scan with the Data Logger started: the value read (D5274S sensor 123.45
    ''' from register 1000, D5060S frequency 1234 from 1004) is shown and logged in the row.
    ''' </summary>
    <Theory, InlineData(20, "123.45"), InlineData(21, "1234")>
    Public Sub ScanShowsAndLogsMonitoredValues(ByVal inst As Integer, ByVal shown As String)
        Using m As New StandIn("modbus1", inst:=inst), d As New Dialogs
            m.OpenModbus()
            Assert.True(New Modbus_Vars.VarULong(If(inst = 20, 1000, 1004), If(inst = 20, 12345, 1234), ModbusServices.Cmd_enum.rdHldReg).Write(1))
            Dim p = Panel(inst)
            Dim logger As Pnl_Logger = CType(p, Control).Controls.Find("Pnl_Logger", True)(0)
            p.TabControl1.SelectedTab = logger.Parent
            logger.Btn_StartLogger.PerformClick()
            p.TimerStart()
            Dim t = Stopwatch.StartNew
            Do While logger.Rows.Count = 0 AndAlso t.ElapsedMilliseconds < 5000
                Application.DoEvents()
            Loop
            p.TimerStop()
            logger.Btn_StartLogger.PerformClick()
            If inst = 20 Then Assert.Equal(shown, p.Pnl_Monitor.TXT_IN1_SENSTEMP_VALUE.Text) Else Assert.Equal(shown, p.PNL_Monitor.TXT_SENS_FREQ.Text)
            Assert.Contains("," & shown, logger.Rows(0))
        End Using
    End Sub

    <Theory, InlineData(20), InlineData(21)>
    Public Sub FileRoundTripRestoresScreen(ByVal inst As Integer)
        Dim p = Panel(inst)
        SetScreen(p, inst, True)
        Dim ms As New MemoryStream
        Using d As New Dialogs
            Assert.True(p.WriteToFile(New BinaryWriter(ms)))
        End Using
        SetScreen(p, inst, False)
        Assert.True(p.ReadFromFile(New BinaryReader(New MemoryStream(ms.ToArray()))))
        p.ReadFromFile()
        AssertScreen(p, inst)
    End Sub

    <Theory, InlineData(20), InlineData(21)>
    Public Sub ReadFromModuleWithoutModuleFails(ByVal inst As Integer)
        Dim p = Panel(inst)
        Using d As New Dialogs
            Assert.False(p.ReadFromModule())
            Assert.Contains("Communication Error", String.Join("|", d.Texts))
        End Using
    End Sub

    ''' <summary>
    ''' The operator picks a D5060S output type, which marks the configuration changed, then types an
    ''' alarm delay of 2 s: the module gets 2000 ms.
    ''' </summary>
    <Fact>
    Public Sub D5060SEditMarksChangeAndStoresDelay()
        Using m As New StandIn("modbus1", inst:=21), d As New Dialogs
            m.OpenModbus()
            Dim p = Panel(21)
            General.Star = True
            General.AnyChange = False
            D5072Tests.Pick(p, "CB_Output_Type", 0)
            Assert.True(General.AnyChange)
            Dim delay = CType(p, Control).Controls.Find("TXT_DelayON", True)(0)
            delay.Text = "2"
            Raise(delay, "OnLostFocus")
            ' A damping factor box left empty counts as 0 (its check threw).
            Dim damping = CType(p, Control).Controls.Find("TXT_OUT_DFACTOR", True)(0)
            damping.Text = ""
            Raise(damping, "OnLostFocus")
            Assert.Equal("0", damping.Text)
            Assert.True(p.WriteToModule())
            Dim v As New Modbus_Vars.VarULong(904, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
            Assert.True(v.Read(1))
            Assert.Equal(2000UI, v.value)
        End Using
    End Sub

    ''' <summary>Raises a control's event through its protected On... method, as the operator does.</summary>
    Friend Shared Sub Raise(ByVal c As Control, ByVal name As String)
        c.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub D5274ShowsFahrenheitWhenSelected()
        Dim p = Panel(20)
        Try
            General.TemperatureScaleSelected = General.TempScale.Fahrenheit
            p.FahrenheitScale()
            p.ReadFromFile()
            Assert.Equal("[°F]", p.Pnl_Monitor.LBL_Head1_Value.Text)
        Finally
            General.TemperatureScaleSelected = General.TempScale.Celsius
            p.CelsiusScale()
        End Try
    End Sub

End Class
