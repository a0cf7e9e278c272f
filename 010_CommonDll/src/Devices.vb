Public Module Devices
    ''' <summary>
    ''' Offset of the format register from MODBUS_ADDR in a Modbus module's settings block.
    ''' </summary>
    Public Const CfgModbus_Addr As Integer = 2
End Module
