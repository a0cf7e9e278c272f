Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CommonDll
Imports CommonDll.Modbus_Vars

''' <summary>
''' The D5263S panels (014 ASCII, 015 Modbus) and the D5264S panels (018 ASCII, 002 Modbus), created
''' as SWC5090 creates them: New Pnl_X(FormMain).
''' </summary>
Public Class D5263D5264Tests

    ''' <summary>
    ''' What the panels call on SWC5090's FormMain, late bound.
    ''' </summary>
    Public Class MainFormStandIn
        Inherits Form
        Public Sub UpdateTitle()
        End Sub
        Public Sub SetStatusText(ByVal text As String)
        End Sub
    End Class

    ''' <summary>
    ''' Types a value into the reference dialog of the strain-gauge calibration when it opens;
    ''' made before the Dialogs that answers it, its timer runs first.
    ''' </summary>
    Private Class ReferenceTyped
        Implements IDisposable
        Private WithEvents Tick As New Timer With {.Interval = 1}
        Private ReadOnly Value As String
        Public Sub New(ByVal value As String)
            Me.Value = value
            Tick.Start()
        End Sub
        Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
            For Each f In Application.OpenForms.OfType(Of D5264S_Rev5.ReferenceCalib)()
                f.Txt_Reference.Text = Value
            Next
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Tick.Dispose()
        End Sub
    End Class

    Private Shared Function Register(ByVal address As UShort) As Long
        Dim v As New VarSLong(address, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
        Assert.True(v.Read(1))
        Return v.value
    End Function

    Private Shared Function Serial(ByVal code As Integer) As Long
        Dim v As Long
        Assert.True(CommonDll.ASCII.SerialReadInt32(code, v))
        Return v
    End Function

    Private Shared Function Box(ByVal panel As Control, ByVal name As String) As Control
        Return panel.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Click(ByVal panel As Control, ByVal name As String)
        CType(Box(panel, name), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Saves the panel's screen to a file image, changes the screen, loads the image back.
    ''' </summary>
    Private Shared Sub FileRoundTrip(ByVal panel As Object, ByVal box As Control, ByVal value As String)
        box.Text = value
        panel.VarsFromScreen()
        Dim file As New MemoryStream
        Assert.True(panel.WriteToFile(New BinaryWriter(file)))
        box.Text = "1"
        panel.VarsFromScreen()
        file.Position = 0
        Assert.True(panel.ReadFromFile(New BinaryReader(file)))
        panel.ReadFromFile()
        Assert.Equal(value, box.Text)
        ' A file that ends too soon fails.
        Assert.False(panel.ReadFromFile(New BinaryReader(New MemoryStream(file.ToArray(), 0, 10))))
    End Sub

    <Fact>
    Public Sub D5263SFileRoundTrip()
        Using host As New MainFormStandIn, ascii As New D5263S_Rev0.Pnl_5263_Rev0(host), modbus As New D5263S_Rev1.Pnl_5263_Rev1(host)
            ascii.VarsToScreen()
            FileRoundTrip(ascii, Box(ascii, "TXT_In_Max_user_range"), "400000")
            modbus.VarsToScreen()
            FileRoundTrip(modbus, Box(modbus, "TXT_Out_UpScale"), "20000")
        End Using
    End Sub

    <Fact>
    Public Sub D5264SFileRoundTrip()
        Using host As New MainFormStandIn, ascii As New D5264S_Rev1_2.Pnl_5264_Rev1_2(host), modbus As New D5264S_Rev6.Pnl_5264_Rev6(host)
            ascii.VarsToScreen()
            FileRoundTrip(ascii, ascii.TXT_In_Max_user_range, "50000")
            modbus.VarsToScreen()
            FileRoundTrip(modbus, modbus.TXT_In_UpScale, "30000")
        End Using
    End Sub

    ''' <summary>
    ''' The input range menu (003's screen, which both D5264S panels share): the output-type list
    ''' follows the range, keeps the chosen entry, and the range goes through the file as
    ''' In_Min_Range.
    ''' </summary>
    <Fact>
    Public Sub D5264SInputRangeSwitchesOutputList()
        Using host As New MainFormStandIn, panel As New D5264S_Rev1_2.Pnl_5264_Rev1_2(host)
            panel.VarsToScreen()
            panel.TXT_In_Max_user_range.Text = "1000"
            panel.Input_Range(1)
            panel.TextBoxes_refresh()
            panel.CB_Output_Type.SelectedIndex = 1
            Assert.Equal("0-20 mA Sink", panel.CB_Output_Type.Text)
            panel.Input_Range(0)
            panel.TextBoxes_refresh()
            Assert.Equal("10-20 mA Sink", panel.CB_Output_Type.Text)
            panel.VarsFromScreen()
            Dim file As New MemoryStream
            Assert.True(panel.WriteToFile(New BinaryWriter(file)))
            panel.Input_Range(1)
            panel.TextBoxes_refresh()
            file.Position = 0
            Assert.True(panel.ReadFromFile(New BinaryReader(file)))
            panel.ReadFromFile()
            Assert.Equal("10-20 mA Sink", panel.CB_Output_Type.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Reads the module into the screen, writes the screen back; without a module the read fails
    ''' with a message. The maximum range is ASCII code 111 (the minimum 109), Modbus register 902.
    ''' </summary>
    <Fact>
    Public Sub D5263SReadAndWriteModule()
        Using host As New MainFormStandIn, ascii As New D5263S_Rev0.Pnl_5263_Rev0(host), modbus As New D5263S_Rev1.Pnl_5263_Rev1(host)
            Using m As New StandIn("ascii", inst:=9)
                Assert.True(m.OpenAscii())
                Assert.True(CommonDll.ASCII.SerialWriteInt32(111, 400000))
                Assert.True(ascii.ReadFromModule())
                Assert.Equal("400000", Box(ascii, "TXT_In_Max_user_range").Text)
                Box(ascii, "TXT_In_Max_user_range").Text = "300000"
                Assert.True(ascii.WriteToModule())
                Assert.Equal({300000L, -300000L}, {Serial(111), Serial(109)})
            End Using
            Using m As New StandIn("modbus1", inst:=9, sw:=4)
                m.OpenModbus()
                Assert.True(New VarSLong(902, 400000, ModbusServices.Cmd_enum.ReadInputRegisters).Write(1))
                Assert.True(modbus.ReadFromModule())
                Assert.Equal("400000", Box(modbus, "TXT_In_Max_user_range").Text)
                Box(modbus, "TXT_In_Max_user_range").Text = "300000"
                Assert.True(modbus.WriteToModule())
                Assert.Equal({300000L, -300000L}, {Register(902), Register(900)})
            End Using
            Using d As New Dialogs
                Assert.False(ascii.ReadFromModule())
                Assert.False(modbus.ReadFromModule())
                Assert.Equal(2, d.Texts.Count)
                Assert.Contains("Communication Error", d.Texts(1))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The module's bipolar range and output type reach the screen; the screen's range goes back.
    ''' </summary>
    <Fact>
    Public Sub D5264SReadAndWriteModule()
        Using host As New MainFormStandIn, ascii As New D5264S_Rev1_2.Pnl_5264_Rev1_2(host), modbus As New D5264S_Rev6.Pnl_5264_Rev6(host)
            Using m As New StandIn("ascii", inst:=10, sw:=3)
                Assert.True(m.OpenAscii())
                Assert.True(CommonDll.ASCII.SerialWriteInt32(111, 50000) And CommonDll.ASCII.SerialWriteInt32(109, -50000) And CommonDll.ASCII.SerialWriteUInt16(171, 4))
                Assert.True(ascii.ReadFromModule())
                Assert.Equal({"50000", "10-20 mA Source"}, {ascii.TXT_In_Max_user_range.Text, ascii.CB_Output_Type.Text})
                ascii.TXT_In_Max_user_range.Text = "20000"
                Assert.True(ascii.WriteToModule())
                Assert.Equal({20000L, -20000L}, {Serial(111), Serial(109)})
            End Using
            Using m As New StandIn("modbus1", inst:=10, sw:=4)
                m.OpenModbus()
                Assert.True(New VarSLong(902, 50000, ModbusServices.Cmd_enum.ReadInputRegisters).Write(1) And
                            New VarSLong(900, -50000, ModbusServices.Cmd_enum.ReadInputRegisters).Write(1) And
                            New VarUshort(1500, 4, ModbusServices.Cmd_enum.ReadInputRegisters).Write(1))
                Assert.True(modbus.ReadFromModule())
                Assert.Equal({"50000", "10-20 mA Source"}, {modbus.TXT_In_Max_user_range.Text, modbus.CB_Output_Type.Text})
                modbus.TXT_In_Max_user_range.Text = "20000"
                Assert.True(modbus.WriteToModule())
                Assert.Equal({20000L, -20000L}, {Register(902), Register(900)})
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The strain-gauge calibration of a panel on a running module: the zero and the reference
    ''' (500 Div of 1000) are averaged from the module's input, written, and read back; a reference
    ''' above 100000 is refused.
    ''' </summary>
    Private Shared Sub StrainGaugeCalibration(ByVal panel As Object, ByVal input As Action(Of Integer))
        Dim strain As Control = panel.Pnl_strain_calibration
        strain.Visible = True
        panel.Pnl_strain_calibration._load()
        Box(strain, "TXT_Strain_In_Max_user_range").Text = "1000"
        input(1234)
        Using d As New Dialogs
            Click(strain, "Btn_Aquire_Zero")
        End Using
        Assert.Equal("1234", panel.TXT_In_first_Meas.Text)
        input(5000)
        Using r As New ReferenceTyped("500"), d As New Dialogs
            Click(strain, "BTN_Aquire_Reference")
        End Using
        Assert.Equal("5000", panel.TXT_In_second_Meas.Text)
        panel.Pnl_strain_calibration._load()
        Assert.Equal("500", Box(strain, "TXT__Strain_Reference").Text)
        Using r As New ReferenceTyped("200000"), d As New Dialogs
            Click(strain, "BTN_Aquire_Reference")
            Assert.Contains("Value out of range", String.Join("|", d.Texts))
        End Using
        panel.Pnl_strain_calibration._load()
        Assert.Equal("500", Box(strain, "TXT__Strain_Reference").Text)
        ' A zero range is refused before the reference is taken: the reference divides by it.
        Box(strain, "TXT_Strain_In_Max_user_range").Text = "0"
        Using d As New Dialogs
            Click(strain, "BTN_Aquire_Reference")
            Assert.Contains("valid maximum range", String.Join("|", d.Texts))
        End Using
    End Sub

    <Fact>
    Public Sub D5264SStrainGaugeZeroAndReference()
        Using host As New MainFormStandIn
            host.Show()
            Using m As New StandIn("ascii", inst:=10, sw:=3), panel As New D5264S_Rev1_2.Pnl_5264_Rev1_2(host)
                Assert.True(m.OpenAscii())
                host.Controls.Add(panel)
                Assert.True(panel.ReadFromModule())
                StrainGaugeCalibration(panel, Sub(v) Assert.True(CommonDll.ASCII.SerialWriteInt32(64, v)))
            End Using
            Using m As New StandIn("modbus1", inst:=10, sw:=4), panel As New D5264S_Rev6.Pnl_5264_Rev6(host)
                m.OpenModbus()
                host.Controls.Add(panel)
                Assert.True(panel.ReadFromModule())
                StrainGaugeCalibration(panel, Sub(v) Assert.True(New VarSLong(1100, v, ModbusServices.Cmd_enum.ReadInputRegisters).Write(1)))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The output calibration of the Modbus panel (003's Pnl_UserCalibration): the output forced to
    ''' 4 mA, the ammeter's reading (100 nA units) stored as the zero point, the force released.
    ''' </summary>
    <Fact>
    Public Sub D5264SOutputCalibration()
        Using host As New MainFormStandIn, m As New StandIn("modbus1", inst:=10, sw:=4), panel As New D5264S_Rev6.Pnl_5264_Rev6(host)
            host.Controls.Add(panel)
            host.Show()
            Dim calib As Control = panel.Pnl_UserCalibration
            calib.Visible = True
            Click(calib, "BT_FrcZero")
            Assert.Equal({1L, 40000L}, {Register(1412), Register(1414)})
            Box(calib, "TXT_ZeroValue").Text = "40120"
            Click(calib, "BT_ZeroCal")
            Assert.Equal(40120L, Register(1600))
            Click(calib, "BT_Back")
            Assert.Equal(0L, Register(1412))
        End Using
    End Sub

End Class
