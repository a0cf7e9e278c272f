Imports System.IO
Imports System.IO.Ports
Imports CommonDll

' The program's serial port, Modbus master and time-out are shared (General.MainComPort, MBus,
' TimOut): tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A module on a serial line, for tests. It starts a socat pseudo-terminal pair whose two ends are
''' /dev/ttyUSB&lt;n&gt; links with numbers unique to the run (Mono lists both as serial ports), and
''' the module stand-in (stubs/ModuleStandIn) on the far end, answering as protocol "ascii",
''' "modbus1" (group 1) or "modbus2" (group 2, the HART multiplexer) with the given identity codes;
''' protocol "none" leaves the far end silent. Port is the name the program's side opens; FarEnd is
''' the module's end (with "none", a test can answer there itself). Dispose stops both, closes the
''' program's ports (General.MainComPort, General.MBus) and removes the links.
''' ModuleStandIn.exe comes beside the tests through the project reference in Tests.vbproj. The test
''' process needs the pty shim preloaded for SerialPort.Open (README's test command does it):
'''   cd tests &amp;&amp; LD_PRELOAD=$PWD/bin/Debug/net48/libptyshim.so xvfb-run -a dotnet test --filter ...
''' Usage:
'''   Using m As New StandIn("modbus1", inst:=20, opt:=0, sw:=0, hw:=1)
'''       m.OpenModbus()                      ' an ASCII module: Assert.True(m.OpenAscii())
'''       Assert.True(General.ModbusInfo2.ReadSerial())
'''   End Using
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Port, FarEnd As String
    Private ReadOnly Line, Device As Process

    Public Sub New(ByVal protocol As String, Optional ByVal inst As Integer = 0, Optional ByVal opt As Integer = 0,
                   Optional ByVal sw As Integer = 0, Optional ByVal hw As Integer = 0)
        If Not ("" & Environment.GetEnvironmentVariable("LD_PRELOAD")).Contains("libptyshim.so") Then
            Throw New InvalidOperationException("Run the tests with LD_PRELOAD=<tests/bin/Debug/net48>/libptyshim.so (README).")
        End If
        Dim rnd As New Random
        Do
            Port = "/dev/ttyUSB" & rnd.Next(100, 1000)
            FarEnd = "/dev/ttyUSB" & rnd.Next(100, 1000)
        Loop While Port = FarEnd OrElse File.Exists(Port) OrElse File.Exists(FarEnd)
        Line = Start("socat", "pty,link=" & Port & ",raw,echo=0 pty,link=" & FarEnd & ",raw,echo=0")
        Dim timer As Stopwatch = Stopwatch.StartNew
        Do Until File.Exists(Port) AndAlso File.Exists(FarEnd)
            If timer.ElapsedMilliseconds > 5000 Then Dispose() : Throw New IOException("socat made no pty pair")
            Threading.Thread.Sleep(20)
        Loop
        If protocol = "none" Then Return
        Device = Start("mono", String.Join(" ", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ModuleStandIn.exe"),
                                            FarEnd, protocol, inst, opt, sw, hw))
        Dim ready = Device.StandardOutput.ReadLineAsync
        If Not ready.Wait(10000) OrElse ready.Result <> "ready" Then Dispose() : Throw New IOException("the module stand-in did not start")
    End Sub

    ''' <summary>
    ''' Opens the program's Modbus master on Port at 38400 8E1, as the program's scans do, with
    ''' General.TimOut set to timeOut (ms).
    ''' </summary>
    Public Sub OpenModbus(Optional ByVal timeOut As Integer = 2000)
        MBus.CommParams.BaudRate = 38400
        MBus.CommParams.Parity = Parity.Even
        MBus.CommParams.StopBits = StopBits.One
        TimOut = timeOut
        MBus.MasterInit(Port, ModbusMaster.Endianness.Little)
    End Sub

    ''' <summary>
    ''' Opens General.MainComPort, the port of the ASCII functions, on Port.
    ''' </summary>
    Public Function OpenAscii() As Boolean
        Return OpenComPort(MainComPort, Port)
    End Function

    Private Shared Function Start(ByVal program As String, ByVal arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseComPort(MainComPort)
        MBus.ComPortClose()
        For Each p In {Device, Line}
            If p Is Nothing Then Continue For
            Try
                If Not p.HasExited Then p.Kill() : p.WaitForExit(5000)
            Catch ex As InvalidOperationException
            End Try
            p.Dispose()
        Next
        For Each link In {Port, FarEnd}
            If link IsNot Nothing AndAlso File.Exists(link) Then File.Delete(link)
        Next
    End Sub

End Class
