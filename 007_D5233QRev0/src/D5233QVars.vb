' Groups one module's Modbus registers into five sets: input, debug, configuration, identification
' and store commands. Each set holds objects that carry a register address, a second constructor
' value and a command kind. Every Read or Write method visits its objects in a fixed order against
' the slave address addrSlave and returns False at the first failed transfer. If a call fails part
' way, the earlier objects have already been read or sent and the later ones are unchanged. The
' output table is the exception: it is moved one register at a time through General.MBus instead
' of by its own object's Read or Write.
Imports CommonDll
Imports CommonDll.Modbus_Vars
Imports VarTag = CommonDll.Modbus_Vars.VarTag
Imports VarUInt16Mat = CommonDll.Modbus_Vars.VarUInt16Mat


''' <summary>
''' Holds one instance of each register group. The groups share no state apart from the addrSlave
''' value that all their transfers pass.
''' </summary>
Public Class D5233QVars


  Friend InputInfo As New InputData
  Friend DebugInfo As New DebugData
  Friend ConfigInfo As New ConfigData
  Friend ModuleInfo As New ModuleData
  ''' <summary>
  ''' EepromStore has no Read, so its registers are only ever written.
  ''' </summary>
  Friend EepromStore As New ModuleStore


  ''' <summary>
  ''' Holds only the register at 900. Its Read fetches that register, and its Write sends nothing.
  ''' </summary>
  Friend Class InputData

    '----------------------------------------------------------------
    ' This class contains the input variables to receive from the
    ' module.
    '----------------------------------------------------------------

    Friend Head As New VarUshort(900, 0, ModbusServices.Cmd_enum.WordsToHolding)

    Public Function Read() As Boolean
      If Not Head.Read(addrSlave) Then Return False
      Return True
    End Function

    ''' <summary>
    ''' Sends nothing and always returns True, so calling it never touches the module.
    ''' </summary>
    Public Function Write() As Boolean
      Return True
    End Function

  End Class


  Friend Class DebugData

    '----------------------------------------------------------------
    ' This class contains the debug variables to send/receive from 
    ' the module. It includes Outputs and Debug variables.
    '----------------------------------------------------------------

    Friend Debug As New VarSLong(406, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend VirtualOuts As New VarUShort(1200, 0, ModbusServices.Cmd_enum.WordsToHolding)

    ''' <summary>
    ''' Reads Debug before VirtualOuts. If the Debug read fails, VirtualOuts is not read and keeps
    ''' its previous value.
    ''' </summary>
    Friend Function ReadFromSerial() As Boolean
      If Not Debug.Read(addrSlave) Then Return False
      If Not VirtualOuts.Read(addrSlave) Then Return False
      Return True
    End Function

    ''' <summary>
    ''' Writes Debug first. A False result can still mean Debug reached the module while VirtualOuts
    ''' did not.
    ''' </summary>
    Friend Function WriteToSerial() As Boolean
      If Not Debug.Write(addrSlave) Then Return False
      If Not VirtualOuts.Write(addrSlave) Then Return False
      Return True
    End Function

  End Class


  ''' <summary>
  ''' Read and Write each follow one fixed sequence, so the order of the calls inside them sets the
  ''' order of the bus traffic.
  ''' </summary>
  Friend Class ConfigData

    '----------------------------------------------------------------
    ' This class contains the variables to send/receive from 
    ' the module. It includes Setpoints and configuration variables.
    '----------------------------------------------------------------

    '--- Output Table Configuration ---

    Friend Out1_TBL_0 As New VarUShort(1000, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out1_TBL_1 As New VarUShort(1001, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out1_TBL_2 As New VarUShort(1002, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out1_TBL_3 As New VarUShort(1003, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out1_TBL_4 As New VarUShort(1004, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out1_TBL_5 As New VarUShort(1005, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out1_TBL_6 As New VarUShort(1006, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out1_TBL_7 As New VarUShort(1007, 0, ModbusServices.Cmd_enum.WordsToHolding)

    ''' <summary>
    ''' Each output's block begins eight registers after the previous one, so entry k of output n is
    ''' at 1000 + 8*(n-1) + k. For example, Out3_TBL_5 is at 1000 + 16 + 5 = 1021. Read and Write
    ''' never refer to these individual fields; the table moves only through Outs_TBL.
    ''' </summary>
    Friend Out2_TBL_0 As New VarUShort(1008, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_TBL_1 As New VarUShort(1009, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_TBL_2 As New VarUShort(1010, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_TBL_3 As New VarUShort(1011, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_TBL_4 As New VarUShort(1012, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_TBL_5 As New VarUShort(1013, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_TBL_6 As New VarUShort(1014, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_TBL_7 As New VarUShort(1015, 0, ModbusServices.Cmd_enum.WordsToHolding)

    Friend Out3_TBL_0 As New VarUShort(1016, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_TBL_1 As New VarUShort(1017, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_TBL_2 As New VarUShort(1018, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_TBL_3 As New VarUShort(1019, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_TBL_4 As New VarUShort(1020, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_TBL_5 As New VarUShort(1021, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_TBL_6 As New VarUShort(1022, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_TBL_7 As New VarUShort(1023, 0, ModbusServices.Cmd_enum.WordsToHolding)

    Friend Out4_TBL_0 As New VarUShort(1024, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_TBL_1 As New VarUShort(1025, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_TBL_2 As New VarUShort(1026, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_TBL_3 As New VarUShort(1027, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_TBL_4 As New VarUShort(1028, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_TBL_5 As New VarUShort(1029, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_TBL_6 As New VarUShort(1030, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_TBL_7 As New VarUShort(1031, 0, ModbusServices.Cmd_enum.WordsToHolding)

    '--- Outputs' Configuration ---

    Friend Out1_Cfg As New VarUShort(1004, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out2_Cfg As New VarUShort(1005, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out3_Cfg As New VarUShort(1006, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend Out4_Cfg As New VarUShort(1007, 0, ModbusServices.Cmd_enum.WordsToHolding)

    Friend Configurator As New VarUShort(200, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend BusFltCfg As New VarULong(202, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend InputConfig As New VarUShort(800, 0, ModbusServices.Cmd_enum.WordsToHolding)

    ''' <summary>
    ''' This matrix starts at register 1000 and is filled from DefaultTable at construction. Only
    ''' row 0, columns 0 to 3, is transferred by ReadTableFromSerial and WriteTable.
    ''' </summary>
    Friend Outs_TBL As New VarUInt16Mat(1000, DefaultTable, ModbusServices.Cmd_enum.WordsToHolding)

    ''' <summary>
    ''' The four tags start eight registers apart: 700, 708, 716 and 724.
    ''' </summary>
    Friend TagI As New VarTag(700, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend TagII As New VarTag(708, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend TagIII As New VarTag(716, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Friend TagIV As New VarTag(724, 0, ModbusServices.Cmd_enum.WordsToHolding)

    ''' <summary>
    ''' Reads the table first, then the four output configurations, InputConfig, Configurator,
    ''' BusFltCfg and the four tags. It stops at the first failure, so after False only the items
    ''' before the failing one hold fresh values.
    ''' </summary>
    Public Function Read() As Boolean
      If Not ReadTableFromSerial() Then Return False
      If Not Out1_Cfg.Read(addrSlave) Then Return False
      If Not Out2_Cfg.Read(addrSlave) Then Return False
      If Not Out3_Cfg.Read(addrSlave) Then Return False
      If Not Out4_Cfg.Read(addrSlave) Then Return False
      If Not InputConfig.Read(addrSlave) Then Return False
      If Not Configurator.Read(addrSlave) Then Return False
      If Not BusFltCfg.Read(addrSlave) Then Return False
      If Not TagI.Read(addrSlave) Then Return False
      If Not TagII.Read(addrSlave) Then Return False
      If Not TagIII.Read(addrSlave) Then Return False
      If Not TagIV.Read(addrSlave) Then Return False
      Return True
    End Function

    ''' <summary>
    ''' Sends the items in the same order Read uses. After False, every item before the failing one
    ''' has already been written to the module, and nothing undoes those writes.
    ''' </summary>
    Public Function Write() As Boolean
      If Not WriteTable() Then Return False
      If Not Out1_Cfg.Write(addrSlave) Then Return False
      If Not Out2_Cfg.Write(addrSlave) Then Return False
      If Not Out3_Cfg.Write(addrSlave) Then Return False
      If Not Out4_Cfg.Write(addrSlave) Then Return False
      If Not InputConfig.Write(addrSlave) Then Return False
      If Not Configurator.Write(addrSlave) Then Return False
      If Not BusFltCfg.Write(addrSlave) Then Return False
      If Not TagI.Write(addrSlave) Then Return False
      If Not TagII.Write(addrSlave) Then Return False
      If Not TagIII.Write(addrSlave) Then Return False
      If Not TagIV.Write(addrSlave) Then Return False
      Return True
    End Function

    ''' <summary>
    ''' Reads registers 1001 to 1004 one at a time into row 0 of the table. For example, t = 0 reads
    ''' 1001 into value(0,0), and t = 3 reads 1004 into value(0,3). The cells filled belong to the
    ''' table reached through D5233Info.ConfigInfo, and each cell is passed to ReadUShort as its
    ''' destination argument.
    ''' </summary>
    Private Function ReadTableFromSerial() As Boolean
      For t As Integer = 0 To 3
        If Not General.MBus.ReadUShort(addrSlave, CType(1001 + t, UInt16), ModbusServices.Cmd_enum.WordsToHolding, D5233Info.ConfigInfo.Outs_TBL.value(0, t)) Then Return False
      Next
      Return True
    End Function

    ''' <summary>
    ''' Sends the same four cells back to registers 1001 to 1004 in the same order, converting each
    ''' one to UInt16 before the call. A failed write ends the loop, and the registers before it
    ''' have already been updated.
    ''' </summary>
    Private Function WriteTable() As Boolean
      For t As Integer = 0 To 3
        If Not General.MBus.WriteUShort(addrSlave, CType(1001 + t, UInt16), CType(D5233Info.ConfigInfo.Outs_TBL.value(0, t), UInt16)) Then Return False
      Next
      Return True
    End Function

  End Class


  ''' <summary>
  ''' Holds the identification registers at addresses 2, 3 and 4.
  ''' </summary>
  Public Class ModuleData

    '----------------------------------------------------------------
    ' This class contains some basic modules' information.
    '----------------------------------------------------------------

    Public instCode As New VarUshort(2, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Public optCode As New VarUshort(3, 0, ModbusServices.Cmd_enum.WordsToHolding)
    Public hwCode As New VarUshort(4, 0, ModbusServices.Cmd_enum.WordsToHolding)


    ''' <summary>
    ''' Reads the three codes in address order and stops at the first failure.
    ''' </summary>
    Public Function Read() As Boolean
      If Not instCode.Read(addrSlave) Then Return False
      If Not optCode.Read(addrSlave) Then Return False
      If Not hwCode.Read(addrSlave) Then Return False
      Return True
    End Function

    ''' <summary>
    ''' Sends the three codes back with whatever values they currently hold. It stops at the first
    ''' failure, so the earlier codes may already have been written.
    ''' </summary>
    Public Function Write() As Boolean
      If Not instCode.Write(addrSlave) Then Return False
      If Not optCode.Write(addrSlave) Then Return False
      If Not hwCode.Write(addrSlave) Then Return False
      Return True
    End Function

  End Class


  ''' <summary>
  ''' Unlike every other group, both registers here use WordsTo3x.
  ''' </summary>
  Public Class ModuleStore

    '----------------------------------------------------------------
    ' This class contains functions related to EEPROM store of
    ' module's variables and some other functions related to index
    ' variables and modbus reset.
    '----------------------------------------------------------------

    Friend All_EpWrite As New VarUshort(100, 7, ModbusServices.Cmd_enum.WordsTo3x)
    ''' <summary>
    ''' Uses register 100, the same as All_EpWrite. The two differ only in their second constructor
    ''' value, 7 against 10.
    ''' </summary>
    Friend ModbusReset As New VarUshort(100, 10, ModbusServices.Cmd_enum.WordsTo3x)

    ''' <summary>
    ''' Sends whatever value ModbusReset currently holds and returns whether that single write
    ''' succeeded.
    ''' </summary>
    Public Function MBus_Reset() As Boolean
      If Not ModbusReset.Write(addrSlave) Then Return False
      Return True
    End Function

    ''' <summary>
    ''' Sends only All_EpWrite. None of the other groups' values are transferred by this call.
    ''' </summary>
    Public Function Write() As Boolean
      If Not All_EpWrite.Write(addrSlave) Then Return False
      Return True
    End Function

  End Class

End Class
