Imports Xunit
Imports CommonDll

''' <summary>
''' CommonDll's serial jobs against the module stand-in over a pty pair.
''' </summary>
Public Class StandInTests

    <Fact>
    Public Sub AsciiIdentityAndWriteReadBack()
        Using m As New StandIn("ascii", inst:=12, opt:=1, sw:=2, hw:=3)
            Assert.True(m.OpenAscii())
            Dim id As New ModuleVars
            Assert.True(id.ReadSerial())
            Assert.Equal({18253UI, 12UI, 1UI, 3UI, 2UI}, {id.gmcode.value, id.instcode.value, id.optcode.value, id.hardcode.value, id.softcode.value})
            Assert.True(New VarInt32(200, 0, -123456).WriteToSerial())
            Assert.True(New VarTag(548, 0, "Line 4 / TT-101").WriteToSerial())
            Dim n As New VarInt32(200, 0, 0), tag As New VarTag(548, 0, "")
            ' And, not AndAlso, so both reads run even when the first fails; the fresh zero and
            ' empty values show that what is checked came back from the module.
            Assert.True(n.ReadFromSerial() And tag.ReadFromSerial())
            Assert.Equal(-123456L, n.value)
            Assert.Equal("Line 4 / TT-101", tag.value)
        End Using
    End Sub

    <Fact>
    Public Sub ModbusGroup1IdentitySettingsAndLongWriteReadBack()
        Using m As New StandIn("modbus1", inst:=20, opt:=0, sw:=3, hw:=1)
            m.OpenModbus()
            Dim id As New Modbus_Vars.ModuleVars
            Assert.True(id.ReadSerial())
            ' Group-1 identity values are unsigned shorts, unlike the UInteger codes of the ASCII
            ' module.
            Assert.Equal({18253US, 20US, 0US, 1US, 3US}, {id.gmCode.value, id.instCode.value, id.optCode.value, id.hwCode.value, id.swCode.value})
            Dim cfg As New Modbus_Vars.ModbusVars
            Assert.True(cfg.ReadSerial())
            Assert.Equal({1US, 3US, 1US}, {cfg.address.value, cfg.baudrate.value, cfg.format.value})
            ' The signed 32-bit value spans two 16-bit registers starting at 1000.
            Assert.True(New Modbus_Vars.VarSLong(1000, -123456789, ModbusServices.Cmd_enum.ReadHoldingRegisters).Write(1))
            Dim n As New Modbus_Vars.VarSLong(1000, 0, ModbusServices.Cmd_enum.ReadHoldingRegisters)
            Dim low As New Modbus_Vars.VarUshort(1000, 0, ModbusServices.Cmd_enum.ReadHoldingRegisters)
            Assert.True(n.Read(1) And low.Read(1))
            Assert.Equal(-123456789L, n.value)
            ' A one-register read at 1000 gets the low word, so the long is stored low word first:
            ' -123456789 is &HF8A432EB, giving &H32EB (13035).
            Assert.Equal(CUShort(-123456789 And &HFFFF), low.value)
        End Using
    End Sub

    <Fact>
    Public Sub PortScansFindTheModule()
        ' One FormComSetup serves all three scans below.
        Dim setup As New FormComSetup
        Using m As New StandIn("ascii", inst:=12)
            Assert.True(setup.ASCII_InitializeComPort())
            ' Mono lists both pty links as serial ports, so this checks that the scan settled on
            ' the program's end rather than on FarEnd.
            Assert.Equal(m.Port, MainComName)
        End Using
        Using m As New StandIn("modbus1", inst:=20)
            Assert.True(setup.ModBus_InitializeComPort(0))
            Assert.Equal(m.Port, MainComName)
        End Using
        ' The HART multiplexer, as SWC5090's start meets it: the group-1 identity read fails there,
        ' the second scan finds it again and the group-2 identity is read.
        Using m As New StandIn("modbus2", inst:=13, opt:=2, sw:=1, hw:=4)
            Assert.True(setup.ModBus_InitializeComPort(0))
            Assert.False(New Modbus_Vars.ModuleVars().ReadSerial())
            Assert.True(setup.ModBus_InitializeComPort(0))
            Dim id As New Modbus_Vars_H5700.ModuleVars
            Assert.True(id.ReadSerial())
            Assert.Equal(m.Port, MainComName)
            Assert.Equal({18253US, 13US, 2US, 4US, 1US}, {id.gmCode.value, id.instCode.value, id.optCode.value, id.hwCode.value, id.swCode.value})
        End Using
    End Sub

    <Fact>
    Public Sub NoModuleOnThePortFailsInTime()
        Using m As New StandIn("none")
            Dim timer As Stopwatch = Stopwatch.StartNew
            ' Opening succeeds because the pty exists; only the read that follows gets no answer.
            Assert.True(m.OpenAscii())
            Assert.False(New ModuleVars().ReadSerial())
            ' The short 500 ms time-out keeps the Modbus failure well inside the 5000 ms bound
            ' checked below.
            m.OpenModbus(500)
            Assert.False(New Modbus_Vars.ModuleVars().ReadSerial())
            Assert.InRange(timer.ElapsedMilliseconds, 0, 5000)
        End Using
    End Sub

End Class
