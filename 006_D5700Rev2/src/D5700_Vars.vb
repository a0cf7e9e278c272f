Imports CommonDll.Modbus_Vars
Imports CommonDll.ModbusServices

''' <summary>
''' Register map of the HART multiplexer (GlobalVars.HMux5700), in holding registers of the slave at
''' GlobalVars.addrSlave. The first commit names only the block at 1000; the rest is this map's own:
''' the command register at 200 (group 1 has it at 100; the group-2 identity is moved up by 100 in
''' the same way, to input registers 100 to 104: CommonDll's Modbus_Vars_H5700, which the panel
''' reads through ModbusInfo3), the master, scan and communication words at 210 to 218 in the
''' order of the panel's file, the tag at 219 to 221 and the calibration control at 230.
''' </summary>
Public Class D5700_Vars

    Friend ModuleInfo As New ModuleData
    Friend CalibInfo As New CalibData
    Friend EepromStore As New ModuleStore

    Friend Class ModuleData
        Public scanType As New VarUshort(210, 0, Cmd_enum.ReadHoldingRegisters)
        Public pollingAddress As New VarUshort(211, 0, Cmd_enum.ReadHoldingRegisters)
        Public baudRate As New VarUshort(212, 0, Cmd_enum.ReadHoldingRegisters)
        Public scanEnabled As New VarUshort(213, 0, Cmd_enum.ReadHoldingRegisters)
        Public srcType As New VarUshort(214, 0, Cmd_enum.ReadHoldingRegisters)
        Public retryOnBsy As New VarUshort(215, 0, Cmd_enum.ReadHoldingRegisters)
        Public retryOnErr As New VarUshort(216, 0, Cmd_enum.ReadHoldingRegisters)
        Public masterType As New VarUshort(217, 0, Cmd_enum.ReadHoldingRegisters)
        Public nPreamblesSlave2Master As New VarUshort(218, 0, Cmd_enum.ReadHoldingRegisters)
        ''' <summary>
        ''' Eight packed-ASCII characters in six bytes, two bytes a word, low byte first.
        ''' </summary>
        Public Tag As New VarUshortArr(219, New UInt16(2) {}, Cmd_enum.ReadHoldingRegisters, 3)
        ''' <summary>
        ''' The 108 bytes of the panel's MemoryMapping fields, two bytes a word, low byte first.
        ''' </summary>
        Public Addr1000 As New VarUshortArr(1000, New UInt16(53) {}, Cmd_enum.ReadHoldingRegisters, 54)

        Private Function Words() As VarUshort()
            Return {scanType, pollingAddress, baudRate, scanEnabled, srcType, retryOnBsy, retryOnErr, masterType, nPreamblesSlave2Master}
        End Function

        ''' <summary>
        ''' Stops at the first failed read; a failed Tag or Addr1000 read leaves its value Nothing.
        ''' </summary>
        Public Function Read() As Boolean
            For Each w As VarUshort In Words()
                If Not w.Read(addrSlave) Then Return False
            Next
            If Not Tag.Read(addrSlave) Then Return False
            Return Addr1000.Read(addrSlave)
        End Function

        Public Function Write() As Boolean
            For Each w As VarUshort In Words()
                If Not w.Write(addrSlave) Then Return False
            Next
            If Not Tag.Write(addrSlave) Then Return False
            Return Addr1000.Write(addrSlave)
        End Function
    End Class

    Friend Class CalibData
        Public control As New VarUshort(230, 0, Cmd_enum.ReadHoldingRegisters)

        Public Function Read() As Boolean
            Return control.Read(addrSlave)
        End Function

        Public Function Write() As Boolean
            Return control.Write(addrSlave)
        End Function
    End Class

    ''' <summary>
    ''' Asks the module to keep in EEPROM what was written before.
    ''' </summary>
    Friend Class ModuleStore
        Friend All_EpWrite As New VarUshort(200, 10, Cmd_enum.WriteSingleRegister)

        Public Function Write() As Boolean
            Return All_EpWrite.Write(addrSlave)
        End Function
    End Class

End Class
