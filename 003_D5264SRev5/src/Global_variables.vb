''' <summary>
''' The D5264S module the Modbus panel (002's Pnl_5264_Rev6) and its sub-panels work on: its
''' registers, the limits of the editable fields and the chosen input range, and its slave address.
''' </summary>
Public Module Global_variables
    Public D5264S As New D5264S_Vars
    Public Params As New Parameters
    Public addrSlave As UShort = 1
End Module
