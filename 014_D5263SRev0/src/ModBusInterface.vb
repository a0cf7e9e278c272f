Imports CommonDll

''' <summary>
''' The Modbus RTU link of the factory test (TestProcedureD5263S) to the D5264S that measures the
''' D5263S output, on a port of its own at 38400 8E1.
''' </summary>
Public Class ModBusInterface
    Inherits ModbusMaster

    Public Sub Open(ByVal ComName As String)
        CommParams.BaudRate = 38400
        CommParams.Parity = IO.Ports.Parity.Even
        CommParams.StopBits = IO.Ports.StopBits.One
        MasterInit(ComName, Endianness.Little)
    End Sub

    Public Sub Close()
        ComPortClose()
    End Sub

    ''' <summary>
    ''' Function 3: reads N holding registers from ParamAddr into Out (Nothing on failure).
    ''' </summary>
    Public Function Command_03(ByVal Slave As UShort, ByVal ParamAddr As UShort, ByVal N As UShort, ByRef Out() As UShort) As Boolean
        Return ReadUShort_Arr(Slave, ParamAddr, Cmd_enum.ReadHoldingRegisters, N, Out, 0)
    End Function
End Class
