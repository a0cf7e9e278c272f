Imports System.IO
Imports System.IO.Ports
Imports Xunit
Imports CommonDll

''' <summary>
''' The rules CommonDll's jobs rest on: number entry, text to fixed point and back, Modbus frames
''' and CRC on the wire, configuration files.
''' </summary>
Public Class CommonDllTests

    ''' <summary>
    ''' Comma and point both count as the decimal separator, but only one of them and with a digit
    ''' on each side: "0.5" passes, while ".5", "5." and "1,2.3" fail.
    ''' </summary>
    <Fact>
    Public Sub IsNumberAcceptsAndRefuses()
        For Each s In {"-12,5", "+3", "42", "0.5"}
            Assert.True(General.IsNumber(s), s)
        Next
        For Each s In {".5", "5.", "1.2.3", "1,2.3", "+", "", "12a", "1 2"}
            Assert.False(General.IsNumber(s), s)
        Next
    End Sub

    <Fact>
    Public Sub VarInt32TextToFixedPointAndBack()
        Dim v As New VarInt32(0, 0, 0)
        ' Each tuple is the text, two format arguments and the expected value. "12,345" must give
        ' 12340, not 12350, so digits past those kept are cut; unreadable text gives 0, and
        ' 3000000000 is held at Int32.MaxValue rather than wrapping.
        For Each c In {("12,345", 1, 2, 12340L), (".5", 0, 1, 5L), ("-1.2", 0, 3, -1200L), ("abc", 0, 1, 0L), ("3000000000", 0, 0, CLng(Int32.MaxValue))}
            v.FromStringFormat(c.Item1, c.Item2, c.Item3)
            Assert.Equal(c.Item4, v.value)
        Next
        ' 12345 and 12355 both have a 5 past the two decimals shown and must go one down and one
        ' up ("12.34", "12.36"), so a change in how such halves round breaks this check.
        For Each c In {(12345L, 1, "12.34"), (12355L, 1, "12.36"), (-5L, 0, "-0.05")}
            v.value = c.Item1
            Assert.Equal(c.Item3, v.ToStringFormat(c.Item2, 2))
        Next
    End Sub

    <Fact>
    Public Sub ModbusVarsTextToFixedPointAndBack()
        Dim u As New Modbus_Vars.VarUshort(0, 0, ModbusServices.Cmd_enum.ReadHoldingRegisters)
        ' "1.239" at two decimals is cut to 123, not rounded to 124; 40000 fits the unsigned
        ' register, and negative or unreadable text gives 0.
        For Each c In {("12,3", 2, 1230US), ("1.239", 2, 123US), ("40000", 0, 40000US), ("-3", 0, 0US), ("x", 1, 0US)}
            u.FromStringFormat(c.Item1, c.Item2)
            Assert.Equal(c.Item3, u.value)
        Next
        Dim negative As Int16 = -1234, small As Int16 = 5
        ' The register's bits read as signed: -1234 at two decimals must keep its sign, and 5 its
        ' leading zero.
        Assert.Equal("-12.34", u.ToStringFormat_Int16(2, negative))
        Assert.Equal("0.05", u.ToStringFormat_Int16(2, small))
        Dim l As New Modbus_Vars.VarSLong(0, 0, ModbusServices.Cmd_enum.ReadHoldingRegisters)
        l.FromStringFormat("1.5", 2, 1)
        Assert.Equal(1500L, l.value)
        l.value = 123456
        ' Here the expected "12.35" is rounded, where cutting would give "12.34".
        Assert.Equal("12.35", l.ToStringFormat(2, 2))
    End Sub

    ''' <summary>
    ''' Plays the module on the far end of the line: takes the request that job sends, checks it
    ''' byte for byte, answers reply and gives the job's result.
    ''' </summary>
    Private Shared Function OnTheWire(ByVal line As StandIn, ByVal request As String, ByVal reply As String, ByVal job As Func(Of Boolean)) As Boolean
        ' Speed, parity and framing match the job's port; the read timeout turns a request that is
        ' too short into a TimeoutException instead of a hung test.
        Using far As New SerialPort(line.FarEnd, 38400, Parity.Even, 8, StopBits.One) With {.ReadTimeout = 2000}
            far.Open()
            ' The job runs on another thread because it blocks waiting for the reply, which this
            ' thread writes only after it has read the whole request.
            Dim result = Task.Run(job)
            Dim sent(request.Split(" "c).Length - 1) As Byte
            For i = 0 To sent.Length - 1
                sent(i) = CByte(far.ReadByte())
            Next
            ' BitConverter gives upper-case pairs joined by dashes, so the expected requests are
            ' written in upper-case hex with single spaces.
            Assert.Equal(request, BitConverter.ToString(sent).Replace("-", " "))
            Dim answer = reply.Split(" "c).Select(Function(h) Convert.ToByte(h, 16)).ToArray
            far.Write(answer, 0, answer.Length)
            Return result.Result
        End Using
    End Function

    <Fact>
    Public Sub ModbusFramesAndCrcOnTheWire()
        Using line As New StandIn("none")
            line.OpenModbus(1000)
            Dim gm As New Modbus_Vars.VarUshort(0, 0, ModbusServices.Cmd_enum.ReadInputRegisters)
            ' 01 04 00 00 00 01 reads one input register at address 0 and ends in its CRC, low
            ' byte first; the reply's 2 data bytes 47 4D are 0x474D = 18253.
            Assert.True(OnTheWire(line, "01 04 00 00 00 01 31 CA", "01 04 02 47 4D 4A F5", Function() gm.Read(1)))
            Assert.Equal(18253US, gm.value)
            ' A reply with a wrong CRC, or an exception reply, is refused.
            Assert.False(OnTheWire(line, "01 04 00 00 00 01 31 CA", "01 04 02 47 4D 4A F6", Function() gm.Read(1)))
            Assert.False(OnTheWire(line, "01 04 00 00 00 01 31 CA", "01 84 02 C2 C1", Function() gm.Read(1)))
            ' 32 bits go low word first with function 16; one register with function 6.
            Dim n As New Modbus_Vars.VarSLong(1000, -2, ModbusServices.Cmd_enum.ReadHoldingRegisters)
            ' -2 is FFFFFFFE: after address 03 E8 (1000), 2 registers and 4 bytes come FF FE, the
            ' low word, then FF FF.
            Assert.True(OnTheWire(line, "01 10 03 E8 00 02 04 FF FE FF FF B8 E5", "01 10 03 E8 00 02 C1 B8", Function() n.Write(1)))
            Dim w As New Modbus_Vars.VarUshort(9, &H1234, ModbusServices.Cmd_enum.ReadHoldingRegisters)
            ' Function 6 writes 0x1234 to register 9, and its reply repeats the request byte for
            ' byte.
            Assert.True(OnTheWire(line, "01 06 00 09 12 34 54 BF", "01 06 00 09 12 34 54 BF", Function() w.Write(1)))
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurationFilesReadBackWhatWasWritten()
        Dim file As New MemoryStream
        Dim id As New ModuleVars, mb As New ModbusVars, id2 As New Modbus_Vars.ModuleVars, cfg As New Modbus_Vars.ModbusVars
        id.instcode.value = 11 : id.softcode.value = 3 : mb.baudrate.value = 3
        id2.instCode.value = 20 : id2.hwCode.value = 2 : cfg.format.value = 9
        Dim s As New Modbus_Vars.VarSshort(0, -7, 0), l As New Modbus_Vars.VarSLong(0, -123456789, 0)
        Dim tag As New Modbus_Vars.VarTag(0, "TT-101", 0), f As New Modbus_Vars.VarFloat(0, 12.5, 0)
        Dim arr As New Modbus_Vars.VarSLongArr(0, Enumerable.Range(-50, 100).ToArray, 0, 100)
        ' The writer leaves the MemoryStream open; otherwise disposing it would close the stream
        ' and the reads below would fail.
        Using bw As New BinaryWriter(file, Text.Encoding.UTF8, True)
            ' And, not AndAlso, so every part is written even after one fails and the reads below
            ' stay in step with the writes.
            Assert.True(id.WriteToFile(bw) And mb.WriteToFile(bw) And id2.WriteToFile(bw) And cfg.WriteToFile(bw))
            s.WriteToFile(bw) : l.WriteToFile(bw) : tag.WriteToFile(bw) : f.WriteToFile(bw) : arr.WriteToFile(bw)
        End Using
        file.Position = 0
        Dim rid As New ModuleVars, rmb As New ModbusVars, rid2 As New Modbus_Vars.ModuleVars, rcfg As New Modbus_Vars.ModbusVars
        Dim rs As New Modbus_Vars.VarSshort(0, 0, 0), rl As New Modbus_Vars.VarSLong(0, 0, 0)
        Dim rtag As New Modbus_Vars.VarTag(0, "", 0), rf As New Modbus_Vars.VarFloat(0, 0, 0)
        Dim rarr As New Modbus_Vars.VarSLongArr(0, New Integer(99) {}, 0, 100)
        Using br As New BinaryReader(file)
            Assert.True(rid.ReadFromFile(br) And rmb.ReadFromFile(br) And rid2.ReadFromFile(br) And rcfg.ReadFromFile(br))
            rs.ReadFromFile(br) : rl.ReadFromFile(br) : rtag.ReadFromFile(br) : rf.ReadFromFile(br) : rarr.ReadFromFile(br)
            ' The reads must use up exactly the bytes written: a field written but not read back
            ' would leave some over.
            Assert.Equal(file.Length, file.Position)
        End Using
        Assert.Equal({18253UI, 11UI, 3UI, 1UI, 3UI}, {rid.gmcode.value, rid.instcode.value, rid.softcode.value, rmb.address.value, rmb.baudrate.value})
        Assert.Equal({20US, 2US, 9US}, {rid2.instCode.value, rid2.hwCode.value, rcfg.format.value})
        Assert.Equal((-7S, -123456789L, "TT-101", 12.5F), (rs.value, rl.value, rtag.value, rf.value))
        Assert.Equal(arr.value, rarr.value)
        ' A file that ends early is refused.
        Assert.False(New ModuleVars().ReadFromFile(New BinaryReader(New MemoryStream(New Byte(9) {}))))
    End Sub

End Class
