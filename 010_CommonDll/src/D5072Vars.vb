Imports CommonDll
Imports CommonDll.Modbus_Vars
Imports CommonDll.ModbusServices

''' <summary>
''' The slave address D5072Vars talks to (moved here from the D5072 parts' GlobalVars, where it
''' is 1 and nothing changes it).
''' </summary>
Friend Module GlobalVars
    ''' <summary>
    ''' Each Read and Write in D5072Vars reads GlobalVars.addrSlave at the moment of the call rather
    ''' than a saved copy. Because it is a single module-level value, all D5072Vars instances in the
    ''' assembly address the same slave at any moment. A caller that wants another slave must change
    ''' it before the next group call, and the change also affects every other user of this value.
    ''' </summary>
    Friend addrSlave As UInt16 = 1
End Module

''' <summary>
''' Groups the register maps of one device. Every Read and Write in the nested classes addresses
''' GlobalVars.addrSlave as it stands at the moment of the call, so changing that value between
''' calls sends the next call to another slave.
''' </summary>
Public Class D5072Vars

    ''' <summary>
    ''' Each group is created once together with its D5072Vars and lives as long as it does, so
    ''' every caller of this D5072Vars shares the same group instances.
    ''' </summary>
    Public CalibInfo As New CalibData
    ''' <summary>
    ''' ConfigInfo is the largest group. Its Read and Write each make 92 calls and cover every field
    ''' it declares, in an order that differs from address order.
    ''' </summary>
    Public ConfigInfo As New ConfigData
    ''' <summary>
    ''' DebugInfo's Read and Write each make 41 calls, but the two calls do not cover the same
    ''' fields.
    ''' </summary>
    Public DebugInfo As New DebugData
    ''' <summary>
    ''' InputInfo offers only Read, so no method in this class writes the input registers 1500 to
    ''' 1607.
    ''' </summary>
    Public InputInfo As New InputData
    ''' <summary>
    ''' ModuleInfo reads and writes the three identity registers 2 to 4, in the same order both
    ''' ways.
    ''' </summary>
    Public ModuleInfo As New ModuleData
    ''' <summary>
    ''' EepromStore holds only command triggers aimed at register 100. Its methods write fixed codes
    ''' and read nothing back.
    ''' </summary>
    Public EepromStore As New ModuleStore

#Region "Modbus_Classes"

    ''' <summary>
    ''' Calibration pairs for both input channels and both outputs. Each VarSLong spans two
    ''' 16-bit Modbus registers, which is why the addresses step by 2. Channel 2 repeats the
    ''' channel 1 layout 100 registers higher: RES_Std_Calib_Measured_Low_1 at 1316 becomes
    ''' RES_Std_Calib_Measured_Low_2 at 1416.
    ''' </summary>
    Public Class CalibData

        '*************CHANNEL #1**************

        '******************************Standard Cu resistatenza**************************************
        Public VLT_Std_Calib_Measured_Low_1 As New VarSLong(1300, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Expected follows Measured, so each Low or High point is a pair of VarSLong values four
        ''' registers long: Measured_Low at 1300 to 1301, then Expected_Low at 1302 to 1303. Neither
        ''' CalibData.Read nor CalibData.Write includes the VLT fields from 1300 to 1315 or from
        ''' 1400 to 1415. Their values move only through calls made on those fields directly.
        ''' </summary>
        Public VLT_Std_Calib_Expected_Low_1 As New VarSLong(1302, 0, Cmd_enum.ReadHoldSingle)

        '******************************Standard Cu resistatenza***************************************
        Public VLT_Std_Calib_Measured_High_1 As New VarSLong(1304, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' The High pair follows the Low pair at 1304 to 1307. The Ext block then repeats the same
        ''' Low and High pairs at 1308 to 1315.
        ''' </summary>
        Public VLT_Std_Calib_Expected_High_1 As New VarSLong(1306, 0, Cmd_enum.ReadHoldSingle)


        '******************************  TENSIONE Ext  Cu resistenza***************************************
        Public VLT_Ext_Calib_Measured_Low_1 As New VarSLong(1308, 0, Cmd_enum.ReadHoldSingle)
        Public VLT_Ext_Calib_Expected_Low_1 As New VarSLong(1310, 0, Cmd_enum.ReadHoldSingle)


        '******************************  TENSIONE Ext  Cu resistenza***************************************
        Public VLT_Ext_Calib_Measured_High_1 As New VarSLong(1312, 0, Cmd_enum.ReadHoldSingle)
        Public VLT_Ext_Calib_Expected_High_1 As New VarSLong(1314, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The RES block starts at 1316, right after VLT_Ext_Calib_Expected_High_1 ends at
        ''' 1315. No free register pair is left between 1300 and 1331, so a new field here would
        ''' overlap an existing one.
        ''' </summary>
        Public RES_Std_Calib_Measured_Low_1 As New VarSLong(1316, 0, Cmd_enum.ReadHoldSingle)
        Public RES_Std_Calib_Expected_Low_1 As New VarSLong(1318, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' The RES layout mirrors the VLT one. The Std Low and High pairs sit at 1316 to 1323, then
        ''' the Ext Low and High pairs at 1324 to 1331.
        ''' </summary>
        Public RES_Std_Calib_Measured_High_1 As New VarSLong(1320, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' RES_Std_Calib_Expected_High_1 at 1322 to 1323 is the fourth call in both CalibData.Read
        ''' and CalibData.Write, after the Std Low pair and Measured_High_1.
        ''' </summary>
        Public RES_Std_Calib_Expected_High_1 As New VarSLong(1322, 0, Cmd_enum.ReadHoldSingle)

        Public RES_Ext_Calib_Measured_Low_1 As New VarSLong(1324, 0, Cmd_enum.ReadHoldSingle)
        Public RES_Ext_Calib_Expected_Low_1 As New VarSLong(1326, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' The channel 1 map ends at 1331, the second register of RES_Ext_Calib_Expected_High_1.
        ''' Channel 2 starts again at 1400, so this class maps nothing from 1332 to 1399.
        ''' </summary>
        Public RES_Ext_Calib_Measured_High_1 As New VarSLong(1328, 0, Cmd_enum.ReadHoldSingle)
        Public RES_Ext_Calib_Expected_High_1 As New VarSLong(1330, 0, Cmd_enum.ReadHoldSingle)

        '*************CHANNEL #2**************
        '******************************Standard Cu resistatenza**************************************
        Public VLT_Std_Calib_Measured_Low_2 As New VarSLong(1400, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' A channel 2 field sits at its channel 1 address plus 100: VLT_Std_Calib_Expected_Low_1
        ''' is at 1302 and this field at 1402. Keep that offset when adding a field to either
        ''' channel.
        ''' </summary>
        Public VLT_Std_Calib_Expected_Low_2 As New VarSLong(1402, 0, Cmd_enum.ReadHoldSingle)

        '******************************Standard Cu resistatenza***************************************
        Public VLT_Std_Calib_Measured_High_2 As New VarSLong(1404, 0, Cmd_enum.ReadHoldSingle)
        Public VLT_Std_Calib_Expected_High_2 As New VarSLong(1406, 0, Cmd_enum.ReadHoldSingle)


        '******************************  TENSIONE Ext  Cu resistenza***************************************
        Public VLT_Ext_Calib_Measured_Low_2 As New VarSLong(1408, 0, Cmd_enum.ReadHoldSingle)
        Public VLT_Ext_Calib_Expected_Low_2 As New VarSLong(1410, 0, Cmd_enum.ReadHoldSingle)


        '******************************  TENSIONE Ext  Cu resistenza***************************************
        Public VLT_Ext_Calib_Measured_High_2 As New VarSLong(1412, 0, Cmd_enum.ReadHoldSingle)
        Public VLT_Ext_Calib_Expected_High_2 As New VarSLong(1414, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The channel 2 RES block spans 1416 to 1431. It takes calls 9 to 16 of CalibData.Read and
        ''' CalibData.Write, right after the channel 1 RES block.
        ''' </summary>
        Public RES_Std_Calib_Measured_Low_2 As New VarSLong(1416, 0, Cmd_enum.ReadHoldSingle)
        Public RES_Std_Calib_Expected_Low_2 As New VarSLong(1418, 0, Cmd_enum.ReadHoldSingle)


        Public RES_Std_Calib_Measured_High_2 As New VarSLong(1420, 0, Cmd_enum.ReadHoldSingle)
        Public RES_Std_Calib_Expected_High_2 As New VarSLong(1422, 0, Cmd_enum.ReadHoldSingle)

        Public RES_Ext_Calib_Measured_Low_2 As New VarSLong(1424, 0, Cmd_enum.ReadHoldSingle)
        Public RES_Ext_Calib_Expected_Low_2 As New VarSLong(1426, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' RES_Ext_Calib_Expected_High_2 is the sixteenth call, the last input field before the
        ''' output pairs.
        ''' </summary>
        Public RES_Ext_Calib_Measured_High_2 As New VarSLong(1428, 0, Cmd_enum.ReadHoldSingle)
        Public RES_Ext_Calib_Expected_High_2 As New VarSLong(1430, 0, Cmd_enum.ReadHoldSingle)

        '*************************  OUTPUT  *****************************************************
        Public Out_Calib_Measured_Low_1 As New VarSLong(2100, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Output 1 calibration pairs use 2100 to 2107 and output 2 uses 2200 to 2207. The outputs
        ''' step by 100 registers, as the input channels do.
        ''' </summary>
        Public Out_Calib_Expected_Low_1 As New VarSLong(2102, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Measured_High_1 As New VarSLong(2104, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Expected_High_1 As New VarSLong(2106, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The FS pairs at 2108 to 2115 and 2208 to 2215 are not part of CalibData.Read or
        ''' CalibData.Write, unlike the Low and High output pairs above them.
        ''' </summary>
        Public Out_Calib_Measured_FS_Low_1 As New VarSLong(2108, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Expected_FS_Low_1 As New VarSLong(2110, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Measured_FS_High_1 As New VarSLong(2112, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Expected_FS_High_1 As New VarSLong(2114, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The output 2 Low and High pairs at 2200 to 2207 are the last four calls of both chains.
        ''' They are sent only when all twenty earlier calls succeed.
        ''' </summary>
        Public Out_Calib_Measured_Low_2 As New VarSLong(2200, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Expected_Low_2 As New VarSLong(2202, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Measured_High_2 As New VarSLong(2204, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Expected_High_2 As New VarSLong(2206, 0, Cmd_enum.ReadHoldSingle)

        Public Out_Calib_Measured_FS_Low_2 As New VarSLong(2208, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Expected_FS_Low_2 As New VarSLong(2210, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Measured_FS_High_2 As New VarSLong(2212, 0, Cmd_enum.ReadHoldSingle)
        Public Out_Calib_Expected_FS_High_2 As New VarSLong(2214, 0, Cmd_enum.ReadHoldSingle)



        ''' <summary>
        ''' Reads the fields in the listed order, 24 calls in all. OrElse stops at the first
        ''' Read that returns False, so the fields after it are not requested on this call and
        ''' the function returns False.
        ''' </summary>
        Public Function Read() As Boolean

            ' The order is RES channel 1, RES channel 2, then the Low and High pairs of output 1
            ' and output 2. A field added to the class is not read here until it is also added to
            ' this chain. If it is appended at the end, it is requested only after all 24 earlier
            ' reads succeed.
            If Not RES_Std_Calib_Measured_Low_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Std_Calib_Expected_Low_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Std_Calib_Measured_High_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Std_Calib_Expected_High_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Measured_Low_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Expected_Low_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Measured_High_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Expected_High_1.Read(GlobalVars.addrSlave) OrElse
               Not RES_Std_Calib_Measured_Low_2.Read(GlobalVars.addrSlave) OrElse
               Not RES_Std_Calib_Expected_Low_2.Read(GlobalVars.addrSlave) OrElse
               Not RES_Std_Calib_Measured_High_2.Read(GlobalVars.addrSlave) OrElse
               Not RES_Std_Calib_Expected_High_2.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Measured_Low_2.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Expected_Low_2.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Measured_High_2.Read(GlobalVars.addrSlave) OrElse
               Not RES_Ext_Calib_Expected_High_2.Read(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Measured_Low_1.Read(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Expected_Low_1.Read(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Measured_High_1.Read(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Expected_High_1.Read(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Measured_Low_2.Read(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Expected_Low_2.Read(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Measured_High_2.Read(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Expected_High_2.Read(GlobalVars.addrSlave) Then
                ' The caller learns only that some read failed, not which field it was.
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' Writes the same 24 fields in the same order and stops at the first failed Write.
        ''' Writes already sent are not undone, so a False result can leave the device holding
        ''' part of the new set.
        ''' </summary>
        Public Function Write() As Boolean


            ' Write follows Read's order exactly, one call per field, so register 1316 goes out
            ' first and 2206 last. Any change to one chain's order or contents should be mirrored
            ' in the other, or Read and Write will cover different sets.
            If Not RES_Std_Calib_Measured_Low_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Std_Calib_Expected_Low_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Std_Calib_Measured_High_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Std_Calib_Expected_High_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Measured_Low_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Expected_Low_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Measured_High_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Expected_High_1.Write(GlobalVars.addrSlave) OrElse
              Not RES_Std_Calib_Measured_Low_2.Write(GlobalVars.addrSlave) OrElse
              Not RES_Std_Calib_Expected_Low_2.Write(GlobalVars.addrSlave) OrElse
              Not RES_Std_Calib_Measured_High_2.Write(GlobalVars.addrSlave) OrElse
              Not RES_Std_Calib_Expected_High_2.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Measured_Low_2.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Expected_Low_2.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Measured_High_2.Write(GlobalVars.addrSlave) OrElse
              Not RES_Ext_Calib_Expected_High_2.Write(GlobalVars.addrSlave) OrElse
               Not Out_Calib_Measured_Low_1.Write(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Expected_Low_1.Write(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Measured_High_1.Write(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Expected_High_1.Write(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Measured_Low_2.Write(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Expected_Low_2.Write(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Measured_High_2.Write(GlobalVars.addrSlave) OrElse
                Not Out_Calib_Expected_High_2.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function

    End Class

    ''' <summary>
    ''' Diagnostic registers. The 16-bit VarUshort fields take one register and the 32-bit
    ''' fields take two.
    ''' </summary>
    Public Class DebugData

        Public value() As Byte


        ''' <summary>
        ''' TimeCount takes only register 400, but Fault starts at 402, so register 401 is not
        ''' mapped by this class. Fault uses 402 to 403 and CumulativeFault uses 404 to 405.
        ''' </summary>
        Public TimeCount As New VarUshort(400, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Fault and CumulativeFault are unsigned 32-bit values taking two registers each.
        ''' TimeCount is a single unsigned 16-bit register.
        ''' </summary>
        Public Fault As New VarULong(402, 0, Cmd_enum.ReadHoldSingle)
        Public CumulativeFault As New VarULong(404, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' These counters are 16-bit yet sit 2 apart, so registers 501 and 601 are not mapped
        ''' here.
        ''' </summary>
        Public MBusFltCnt As New VarUshort(500, 0, Cmd_enum.ReadHoldSingle)
        Public MBusCommOk As New VarUshort(502, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' SerialFltCnt at 600 starts a second pair of counters, 100 registers above the MBus pair.
        ''' Both chains take the four counters in declaration order, MBus first.
        ''' </summary>
        Public SerialFltCnt As New VarUshort(600, 0, Cmd_enum.ReadHoldSingle)
        Public SerialCommOk As New VarUshort(602, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' Channel 1 head values use 1700 to 1721 and channel 2 uses 1800 to 1821, with the
        ''' same order and a 100-register offset.
        ''' </summary>
        Public SensFrcCmdHead_1 As New VarSLong(1700, 0, Cmd_enum.ReadHoldSingle)
        Public SensFrcValHead_1 As New VarSLong(1702, 0, Cmd_enum.ReadHoldSingle)
        Public CjnFrcCmd_1 As New VarSLong(1704, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' CjnFrcCmd_1 and CjnFrcVal_1 at 1704 and 1706 follow the SensFrc pair at 1700 and 1702,
        ''' keeping the same Cmd-then-Val order.
        ''' </summary>
        Public CjnFrcVal_1 As New VarSLong(1706, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' SensMinSpan_1 through HeadMaxTemp_1 fill 1708 to 1717 as five signed 32-bit values, in
        ''' address order in both chains.
        ''' </summary>
        Public SensMinSpan_1 As New VarSLong(1708, 0, Cmd_enum.ReadHoldSingle)
        Public SensMinTemp_1 As New VarSLong(1710, 0, Cmd_enum.ReadHoldSingle)
        Public SensMaxTemp_1 As New VarSLong(1712, 0, Cmd_enum.ReadHoldSingle)
        Public HeadMinTemp_1 As New VarSLong(1714, 0, Cmd_enum.ReadHoldSingle)
        Public HeadMaxTemp_1 As New VarSLong(1716, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Head1_OK at 1718 is in Read but not in Write, and the same holds for Head2_OK at 1818.
        ''' Write sends AOut_Calib_1 and AOut_Calib_2 in their place, so both chains still make 41
        ''' calls.
        ''' </summary>
        Public Head1_OK As New VarSLong(1718, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' HeadFaults_1 at 1720 is the last field of the channel 1 block. Read requests it before
        ''' Head1_OK even though its address is higher.
        ''' </summary>
        Public HeadFaults_1 As New VarSLong(1720, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The channel 2 block at 1800 mirrors channel 1, and Read goes through it in the same
        ''' order, with HeadFaults_2 before Head2_OK.
        ''' </summary>
        Public SensFrcCmdHead_2 As New VarSLong(1800, 0, Cmd_enum.ReadHoldSingle)
        Public SensFrcValHead_2 As New VarSLong(1802, 0, Cmd_enum.ReadHoldSingle)
        Public CjnFrcCmd_2 As New VarSLong(1804, 0, Cmd_enum.ReadHoldSingle)
        Public CjnFrcVal_2 As New VarSLong(1806, 0, Cmd_enum.ReadHoldSingle)
        Public SensMinSpan_2 As New VarSLong(1808, 0, Cmd_enum.ReadHoldSingle)
        Public SensMinTemp_2 As New VarSLong(1810, 0, Cmd_enum.ReadHoldSingle)
        Public SensMaxTemp_2 As New VarSLong(1812, 0, Cmd_enum.ReadHoldSingle)
        Public HeadMinTemp_2 As New VarSLong(1814, 0, Cmd_enum.ReadHoldSingle)
        Public HeadMaxTemp_2 As New VarSLong(1816, 0, Cmd_enum.ReadHoldSingle)
        Public Head2_OK As New VarSLong(1818, 0, Cmd_enum.ReadHoldSingle)
        Public HeadFaults_2 As New VarSLong(1820, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' Analog output values sit at 2300 to 2305 for output 1 and 2400 to 2405 for output 2.
        ''' </summary>
        Public AOut_InVal_1 As New VarSLong(2300, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Each OutVal sits right after its InVal, at 2302 and 2402, both as signed 32-bit pairs.
        ''' </summary>
        Public AOut_OutVal_1 As New VarSLong(2302, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' AOut_Calib_1 and AOut_Calib_2 appear only in Write, never in Read.
        ''' </summary>
        Public AOut_Calib_1 As New VarSLong(2304, 0, Cmd_enum.ReadHoldSingle)

        Public AOut_InVal_2 As New VarSLong(2400, 0, Cmd_enum.ReadHoldSingle)
        Public AOut_OutVal_2 As New VarSLong(2402, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' AOut_Calib_2 ends the output 2 block at 2405.
        ''' </summary>
        Public AOut_Calib_2 As New VarSLong(2404, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' Alarm values sit at 2700 to 2707 for alarm 1 and 2800 to 2807 for alarm 2.
        ''' </summary>
        Public Alrm_InVal_1 As New VarSLong(2700, 0, Cmd_enum.ReadHoldSingle)
        Public Alrm_FrcCmd_1 As New VarSLong(2702, 0, Cmd_enum.ReadHoldSingle)
        Public Alrm_FrcVal_1 As New VarSLong(2704, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Alrm_Val_1 at 2706 to 2707 closes the alarm 1 block. Alarm 2 repeats the same four
        ''' fields in the same order at 2800 to 2807.
        ''' </summary>
        Public Alrm_Val_1 As New VarSLong(2706, 0, Cmd_enum.ReadHoldSingle)

        Public Alrm_InVal_2 As New VarSLong(2800, 0, Cmd_enum.ReadHoldSingle)
        Public Alrm_FrcCmd_2 As New VarSLong(2802, 0, Cmd_enum.ReadHoldSingle)
        Public Alrm_FrcVal_2 As New VarSLong(2804, 0, Cmd_enum.ReadHoldSingle)
        Public Alrm_Val_2 As New VarSLong(2806, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' One Read call per listed field, 41 in all. The first failure ends the chain, and the
        ''' remaining fields are not requested on this call.
        ''' </summary>
        Public Function Read() As Boolean

            ' The order is counters, head channel 1, head channel 2, analog outputs, then alarms.
            ' If TimeCount, the first request, fails, none of the other 40 fields is asked for on
            ' this call.
            If Not TimeCount.Read(GlobalVars.addrSlave) OrElse
              Not Fault.Read(GlobalVars.addrSlave) OrElse
              Not CumulativeFault.Read(GlobalVars.addrSlave) OrElse
              Not MBusFltCnt.Read(GlobalVars.addrSlave) OrElse
              Not MBusCommOk.Read(GlobalVars.addrSlave) OrElse
              Not SerialFltCnt.Read(GlobalVars.addrSlave) OrElse
              Not SerialCommOk.Read(GlobalVars.addrSlave) OrElse
              Not SensFrcCmdHead_1.Read(GlobalVars.addrSlave) OrElse
              Not SensFrcValHead_1.Read(GlobalVars.addrSlave) OrElse
              Not CjnFrcCmd_1.Read(GlobalVars.addrSlave) OrElse
              Not CjnFrcVal_1.Read(GlobalVars.addrSlave) OrElse
              Not SensMinSpan_1.Read(GlobalVars.addrSlave) OrElse
              Not SensMinTemp_1.Read(GlobalVars.addrSlave) OrElse
              Not SensMaxTemp_1.Read(GlobalVars.addrSlave) OrElse
              Not HeadMinTemp_1.Read(GlobalVars.addrSlave) OrElse
              Not HeadMaxTemp_1.Read(GlobalVars.addrSlave) OrElse
              Not HeadFaults_1.Read(GlobalVars.addrSlave) OrElse
              Not Head1_OK.Read(GlobalVars.addrSlave) OrElse
              Not SensFrcCmdHead_2.Read(GlobalVars.addrSlave) OrElse
              Not SensFrcValHead_2.Read(GlobalVars.addrSlave) OrElse
              Not CjnFrcCmd_2.Read(GlobalVars.addrSlave) OrElse
              Not CjnFrcVal_2.Read(GlobalVars.addrSlave) OrElse
              Not SensMinSpan_2.Read(GlobalVars.addrSlave) OrElse
              Not SensMinTemp_2.Read(GlobalVars.addrSlave) OrElse
              Not SensMaxTemp_2.Read(GlobalVars.addrSlave) OrElse
              Not HeadMinTemp_2.Read(GlobalVars.addrSlave) OrElse
              Not HeadMaxTemp_2.Read(GlobalVars.addrSlave) OrElse
              Not HeadFaults_2.Read(GlobalVars.addrSlave) OrElse
              Not Head2_OK.Read(GlobalVars.addrSlave) OrElse
              Not AOut_InVal_1.Read(GlobalVars.addrSlave) OrElse
              Not AOut_OutVal_1.Read(GlobalVars.addrSlave) OrElse
              Not AOut_InVal_2.Read(GlobalVars.addrSlave) OrElse
              Not AOut_OutVal_2.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_InVal_1.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcCmd_1.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcVal_1.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_Val_1.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_InVal_2.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcCmd_2.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcVal_2.Read(GlobalVars.addrSlave) OrElse
              Not Alrm_Val_2.Read(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' AOut_Calib_1 and AOut_Calib_2 come last in the chain, so they are sent only after
        ''' every earlier write in this list has succeeded. A False result can leave some of
        ''' these registers already written.
        ''' </summary>
        Public Function Write() As Boolean


            ' Besides the force and alarm fields, Write also sends TimeCount, Fault,
            ' CumulativeFault and the four bus counters. Every successful call therefore writes
            ' those registers too, not only the fields a caller may have changed.
            If Not TimeCount.Write(GlobalVars.addrSlave) OrElse
             Not Fault.Write(GlobalVars.addrSlave) OrElse
             Not CumulativeFault.Write(GlobalVars.addrSlave) OrElse
             Not MBusFltCnt.Write(GlobalVars.addrSlave) OrElse
             Not MBusCommOk.Write(GlobalVars.addrSlave) OrElse
             Not SerialFltCnt.Write(GlobalVars.addrSlave) OrElse
             Not SerialCommOk.Write(GlobalVars.addrSlave) OrElse
             Not SensFrcCmdHead_1.Write(GlobalVars.addrSlave) OrElse
              Not SensFrcValHead_1.Write(GlobalVars.addrSlave) OrElse
              Not CjnFrcCmd_1.Write(GlobalVars.addrSlave) OrElse
              Not CjnFrcVal_1.Write(GlobalVars.addrSlave) OrElse
              Not SensMinSpan_1.Write(GlobalVars.addrSlave) OrElse
              Not SensMinTemp_1.Write(GlobalVars.addrSlave) OrElse
              Not SensMaxTemp_1.Write(GlobalVars.addrSlave) OrElse
              Not HeadMinTemp_1.Write(GlobalVars.addrSlave) OrElse
              Not HeadMaxTemp_1.Write(GlobalVars.addrSlave) OrElse
              Not HeadFaults_1.Write(GlobalVars.addrSlave) OrElse
              Not SensFrcCmdHead_2.Write(GlobalVars.addrSlave) OrElse
              Not SensFrcValHead_2.Write(GlobalVars.addrSlave) OrElse
              Not CjnFrcCmd_2.Write(GlobalVars.addrSlave) OrElse
              Not CjnFrcVal_2.Write(GlobalVars.addrSlave) OrElse
              Not SensMinSpan_2.Write(GlobalVars.addrSlave) OrElse
              Not SensMinTemp_2.Write(GlobalVars.addrSlave) OrElse
              Not SensMaxTemp_2.Write(GlobalVars.addrSlave) OrElse
              Not HeadMinTemp_2.Write(GlobalVars.addrSlave) OrElse
              Not HeadMaxTemp_2.Write(GlobalVars.addrSlave) OrElse
              Not HeadFaults_2.Write(GlobalVars.addrSlave) OrElse
              Not AOut_InVal_1.Write(GlobalVars.addrSlave) OrElse
              Not AOut_OutVal_1.Write(GlobalVars.addrSlave) OrElse
              Not AOut_InVal_2.Write(GlobalVars.addrSlave) OrElse
              Not AOut_OutVal_2.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_InVal_1.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcCmd_1.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcVal_1.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_Val_1.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_InVal_2.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcCmd_2.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_FrcVal_2.Write(GlobalVars.addrSlave) OrElse
              Not Alrm_Val_2.Write(GlobalVars.addrSlave) OrElse
              Not AOut_Calib_1.Write(GlobalVars.addrSlave) OrElse
               Not AOut_Calib_2.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function

    End Class

    ''' <summary>
    ''' Configuration registers. VarUshort fields step by 1 and the 32-bit VarSLong, VarULong
    ''' and VarFloat fields step by 2. Channel 2 blocks sit 100 registers above channel 1.
    ''' </summary>
    Public Class ConfigData

        ''' <summary>
        ''' Configurator takes 200 and FltOnBus takes 202, so register 201 is not mapped here,
        ''' although both fields are single 16-bit registers.
        ''' </summary>
        Public Configurator As New VarUshort(200, 0, Cmd_enum.ReadHoldSingle)
        Public FltOnBus As New VarUshort(202, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Ch2Tag starts 8 registers after Ch1Tag, so Ch1Tag can span 700 to 707 at most
        ''' without running into Ch2Tag.
        ''' </summary>
        Public Ch1Tag As New Modbus_Vars.VarTag(700, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' How far Ch2Tag extends depends on VarTag. The next field mapped here is InToAO1 at 800.
        ''' </summary>
        Public Ch2Tag As New Modbus_Vars.VarTag(708, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Five consecutive single registers, 800 to 804.
        ''' </summary>
        Public InToAO1 As New VarUshort(800, 0, Cmd_enum.ReadHoldSingle)
        Public InTOAO2 As New VarUshort(801, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' InToAlr1 and InToAlr2 at 802 and 803 are read and written before InToAO1 and InTOAO2 at
        ''' 800 and 801, the reverse of their address order.
        ''' </summary>
        Public InToAlr1 As New VarUshort(802, 0, Cmd_enum.ReadHoldSingle)
        Public InToAlr2 As New VarUshort(803, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' IntSpeed at 804 closes this run and is the ninth call in both chains.
        ''' </summary>
        Public IntSpeed As New VarUshort(804, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' Channel 1 sensor settings fill 900 to 906 and channel 2 fills 1000 to 1006, in the
        ''' same order.
        ''' </summary>
        Public Ch1_SensFamily As New VarUshort(900, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Ch1_SensCfg follows Ch1_SensFamily at 901. For channel 2, add 100, so Ch2_SensCfg is at
        ''' 1001.
        ''' </summary>
        Public Ch1_SensCfg As New VarUshort(901, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_SensType As New VarUshort(902, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_BrnoutDisable As New VarUshort(903, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_CjnComp As New VarUshort(904, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Ch1_CjExtType at 905 sits inside the sensor block by address. Read requests it after
        ''' Ch1_CjnFixVal, and Write sends it near the end, after Out2_Damp.
        ''' </summary>
        Public Ch1_CjExtType As New VarUshort(905, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_DampFactor As New VarUshort(906, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The channel 2 sensor block at 1000 to 1006 puts each field 100 above its channel 1 twin,
        ''' such as Ch2_DampFactor at 1006 for Ch1_DampFactor at 906.
        ''' </summary>
        Public Ch2_SensFamily As New VarUshort(1000, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_SensCfg As New VarUshort(1001, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_SensType As New VarUshort(1002, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_BrnoutDisable As New VarUshort(1003, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_CjnComp As New VarUshort(1004, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_CjExtType As New VarUshort(1005, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_DampFactor As New VarUshort(1006, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' Ch1_RTD_Mult is a float held in two registers, 1104 to 1105, right after the two
        ''' 32-bit integers at 1100 and 1102.
        ''' </summary>
        Public Ch1_CjnFixVal As New VarSLong(1100, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_Sens2W_CORR As New VarSLong(1102, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Ch1_RTD_Mult and Ch2_RTD_Mult start at 0.0F and are the only floats outside the SensCVD
        ''' set.
        ''' </summary>
        Public Ch1_RTD_Mult As New VarFloat(1104, 0.0F, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The channel 2 values at 1200 to 1205 repeat the 1100 to 1105 layout: two VarSLong
        ''' fields, then the VarFloat.
        ''' </summary>
        Public Ch2_CjnFixVal As New VarSLong(1200, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_Sens2W_CORR As New VarSLong(1202, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_RTD_Mult As New VarFloat(1204, 0.0F, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' Output 1 block spans 1900 to 1921. In1_DownScale and In1_UpScale sit inside this
        ''' output block rather than in the input blocks. Output 2 repeats the layout at 2000 to
        ''' 2021.
        ''' </summary>
        Public Out1_DownScale As New VarSLong(1900, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_UpScale As New VarSLong(1902, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_URange As New VarSLong(1904, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_ORange As New VarSLong(1906, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_FaultValue As New VarSLong(1908, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_FltMask As New VarSLong(1910, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_FrcCmd As New VarSLong(1912, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_FrcVal As New VarSLong(1914, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Out1_Damp at 1916 lies inside the output 1 block, but both chains handle it after the
        ''' SinkSource fields rather than next to Out1_FrcVal and In1_DownScale.
        ''' </summary>
        Public Out1_Damp As New VarSLong(1916, 0, Cmd_enum.ReadHoldSingle)
        Public In1_DownScale As New VarSLong(1918, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' In1_UpScale at 1920 to 1921 is the last pair of the output 1 block, and output 2 starts
        ''' at 2000.
        ''' </summary>
        Public In1_UpScale As New VarSLong(1920, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The output 2 block at 2000 to 2021 keeps output 1's order, with In2_DownScale and
        ''' In2_UpScale at 2018 and 2020.
        ''' </summary>
        Public Out2_DownScale As New VarSLong(2000, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_UpScale As New VarSLong(2002, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_URange As New VarSLong(2004, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_ORange As New VarSLong(2006, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_FaultValue As New VarSLong(2008, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_FltMask As New VarSLong(2010, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_FrcCmd As New VarSLong(2012, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_FrcVal As New VarSLong(2014, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_Damp As New VarSLong(2016, 0, Cmd_enum.ReadHoldSingle)
        Public In2_DownScale As New VarSLong(2018, 0, Cmd_enum.ReadHoldSingle)
        Public In2_UpScale As New VarSLong(2020, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' Alarm 1 uses 2500 to 2523 and alarm 2 uses 2600 to 2623. The configuration, mask and
        ''' delay fields are unsigned, while the thresholds and hysteresis values are signed.
        ''' </summary>
        Public AlrmCfg_1 As New VarULong(2500, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmAckCfg_1 As New VarULong(2502, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmLockCfg_1 As New VarULong(2504, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmContact_1 As New VarULong(2506, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmFltCfg_1 As New VarULong(2508, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmFltMask_1 As New VarULong(2510, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmDelayOn_1 As New VarULong(2512, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmDelayOff_1 As New VarULong(2514, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' The fields switch to VarSLong at 2516, so thresholds and hysteresis can hold negative
        ''' values, whereas the fields at 2500 to 2515 are VarULong.
        ''' </summary>
        Public AlrmThrLow_1 As New VarSLong(2516, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmThrLowHyst_1 As New VarSLong(2518, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmThrHigh_1 As New VarSLong(2520, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmThrHighHyst_1 As New VarSLong(2522, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' In the alarm 2 set, both chains take all twelve alarm 1 fields before any alarm 2 field,
        ''' each in address order.
        ''' </summary>
        Public AlrmCfg_2 As New VarULong(2600, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmAckCfg_2 As New VarULong(2602, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmLockCfg_2 As New VarULong(2604, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmContact_2 As New VarULong(2606, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmFltCfg_2 As New VarULong(2608, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmFltMask_2 As New VarULong(2610, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmDelayOn_2 As New VarULong(2612, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmDelayOff_2 As New VarULong(2614, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmThrLow_2 As New VarSLong(2616, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmThrLowHyst_2 As New VarSLong(2618, 0, Cmd_enum.ReadHoldSingle)
        Public AlrmThrHigh_2 As New VarSLong(2620, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' AlrmThrHighHyst_2 at 2622 to 2623 ends the alarm 2 block, with each alarm 2 address
        ''' equal to its alarm 1 address plus 100.
        ''' </summary>
        Public AlrmThrHighHyst_2 As New VarSLong(2622, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' Output 1 uses registers 2900 and 2901, and output 2 uses 3000 and 3001, each as
        ''' single 16-bit registers.
        ''' </summary>
        Public Out1_SinkSource As New VarUshort(2900, 0, Cmd_enum.ReadHoldSingle)
        Public Out1_Speed As New VarUshort(2901, 0, Cmd_enum.ReadHoldSingle)
        Public Out2_SinkSource As New VarUshort(3000, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Read also takes Out1_Speed and Out2_Speed last, after Custom_Values, so a failed array
        ''' read leaves both speeds unrequested on that call.
        ''' </summary>
        Public Out2_Speed As New VarUshort(3001, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' This is one shared set with no per-channel copy: three floats at 3100, 3102 and
        ''' 3104, then 32-bit integers up to register 3113.
        ''' </summary>
        Public SensCVD_A As New VarFloat(3100, 0.0F, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' SensCVD_B and SensCVD_C at 3102 and 3104 are floats like SensCVD_A and also start at
        ''' 0.0F.
        ''' </summary>
        Public SensCVD_B As New VarFloat(3102, 0.0F, Cmd_enum.ReadHoldSingle)
        Public SensCVD_C As New VarFloat(3104, 0.0F, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' SensCVD_R0 and SensCVD_MINSPAN are unsigned, while SensCVD_TMIN and SensCVD_TMAX are
        ''' signed and can therefore hold negative values.
        ''' </summary>
        Public SensCVD_R0 As New VarULong(3106, 0, Cmd_enum.ReadHoldSingle)
        Public SensCVD_TMIN As New VarSLong(3108, 0, Cmd_enum.ReadHoldSingle)
        Public SensCVD_TMAX As New VarSLong(3110, 0, Cmd_enum.ReadHoldSingle)
        Public SensCVD_MINSPAN As New VarULong(3112, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The Custom set opens with five signed 32-bit values at 3200 to 3209, all placed before
        ''' the array.
        ''' </summary>
        Public Custom_Family As New VarSLong(3200, 0, Cmd_enum.ReadHoldSingle)
        Public Custom_Tmin As New VarSLong(3202, 0, Cmd_enum.ReadHoldSingle)
        Public Custom_Tmax As New VarSLong(3204, 0, Cmd_enum.ReadHoldSingle)
        Public Custom_TStep As New VarSLong(3206, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' Custom_MinSpan at 3208 to 3209 is the last scalar before the array and the last Custom
        ''' scalar in both chains.
        ''' </summary>
        Public Custom_MinSpan As New VarSLong(3208, 0, Cmd_enum.ReadHoldSingle)
        ''' <summary>
        ''' This is the only field read with ReadHoldMulti, with a count of 100 and Nothing as
        ''' its initial value. It begins right after Custom_MinSpan, which ends at 3209.
        ''' </summary>
        Public Custom_Values As New VarSLongArr(3210, Nothing, Cmd_enum.ReadHoldMulti, 100)


        ''' <summary>
        ''' The request order here does not follow address order or declaration order.
        ''' Reordering changes only which request goes out first and which fields are skipped
        ''' after a failure.
        ''' </summary>
        Public Function Read() As Boolean

            ' Reading starts with Configurator at 200 and ends with Out2_Speed at 3001, making 92
            ' calls with each field requested once. The two CjExtType fields are read between
            ' Ch1_CjnFixVal and Ch1_Sens2W_CORR, and the Damp fields come after the SinkSource
            ' fields. A new field must be added to this chain and to Write's, or it is neither
            ' read nor sent by the group.
            If Not Configurator.Read(GlobalVars.addrSlave) OrElse
             Not FltOnBus.Read(GlobalVars.addrSlave) OrElse
               Not Ch1Tag.Read(GlobalVars.addrSlave) OrElse
               Not Ch2Tag.Read(GlobalVars.addrSlave) OrElse
            Not InToAlr1.Read(GlobalVars.addrSlave) OrElse
            Not InToAlr2.Read(GlobalVars.addrSlave) OrElse
             Not InToAO1.Read(GlobalVars.addrSlave) OrElse
            Not InTOAO2.Read(GlobalVars.addrSlave) OrElse
             Not IntSpeed.Read(GlobalVars.addrSlave) OrElse
            Not Ch1_SensFamily.Read(GlobalVars.addrSlave) OrElse
            Not Ch1_SensCfg.Read(GlobalVars.addrSlave) OrElse
            Not Ch1_SensType.Read(GlobalVars.addrSlave) OrElse
            Not Ch1_BrnoutDisable.Read(GlobalVars.addrSlave) OrElse
            Not Ch1_CjnComp.Read(GlobalVars.addrSlave) OrElse
              Not Ch1_DampFactor.Read(GlobalVars.addrSlave) OrElse
             Not Ch2_SensFamily.Read(GlobalVars.addrSlave) OrElse
            Not Ch2_SensCfg.Read(GlobalVars.addrSlave) OrElse
            Not Ch2_SensType.Read(GlobalVars.addrSlave) OrElse
            Not Ch2_BrnoutDisable.Read(GlobalVars.addrSlave) OrElse
            Not Ch2_CjnComp.Read(GlobalVars.addrSlave) OrElse
              Not Ch2_DampFactor.Read(GlobalVars.addrSlave) OrElse
            Not Ch1_CjnFixVal.Read(GlobalVars.addrSlave) OrElse
            Not Ch1_CjExtType.Read(GlobalVars.addrSlave) OrElse
            Not Ch2_CjExtType.Read(GlobalVars.addrSlave) OrElse
            Not  Ch1_Sens2W_CORR.Read(GlobalVars.addrSlave) OrElse
             Not Ch1_RTD_Mult.Read(GlobalVars.addrSlave) OrElse
             Not Ch2_CjnFixVal.Read(GlobalVars.addrSlave) OrElse
             Not  Ch2_Sens2W_CORR.Read(GlobalVars.addrSlave) OrElse
             Not Ch2_RTD_Mult.Read(GlobalVars.addrSlave) OrElse
             Not   Out1_DownScale.Read(GlobalVars.addrSlave) OrElse
             Not  Out1_UpScale.Read(GlobalVars.addrSlave) OrElse
            Not   Out1_URange.Read(GlobalVars.addrSlave) OrElse
            Not   Out1_ORange.Read(GlobalVars.addrSlave) OrElse
            Not   Out1_FaultValue.Read(GlobalVars.addrSlave) OrElse
            Not   Out1_FltMask.Read(GlobalVars.addrSlave) OrElse
             Not   Out1_FrcCmd.Read(GlobalVars.addrSlave) OrElse
         Not   Out1_FrcVal.Read(GlobalVars.addrSlave) OrElse
             Not   In1_DownScale.Read(GlobalVars.addrSlave) OrElse
            Not   In1_UpScale.Read(GlobalVars.addrSlave) OrElse
             Not   Out2_DownScale.Read(GlobalVars.addrSlave) OrElse
             Not  Out2_UpScale.Read(GlobalVars.addrSlave) OrElse
            Not   Out2_URange.Read(GlobalVars.addrSlave) OrElse
            Not   Out2_ORange.Read(GlobalVars.addrSlave) OrElse
            Not   Out2_FaultValue.Read(GlobalVars.addrSlave) OrElse
            Not   Out2_FltMask.Read(GlobalVars.addrSlave) OrElse
             Not   Out2_FrcCmd.Read(GlobalVars.addrSlave) OrElse
         Not   Out2_FrcVal.Read(GlobalVars.addrSlave) OrElse
             Not   In2_DownScale.Read(GlobalVars.addrSlave) OrElse
            Not   In2_UpScale.Read(GlobalVars.addrSlave) OrElse
               Not AlrmCfg_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmAckCfg_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmLockCfg_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmContact_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmFltCfg_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmFltMask_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmDelayOn_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmDelayOff_1.Read(GlobalVars.addrSlave) OrElse
                 Not AlrmThrLow_1.Read(GlobalVars.addrSlave) OrElse
                 Not AlrmThrLowHyst_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmThrHigh_1.Read(GlobalVars.addrSlave) OrElse
                 Not AlrmThrHighHyst_1.Read(GlobalVars.addrSlave) OrElse
               Not AlrmCfg_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmAckCfg_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmLockCfg_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmContact_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmFltCfg_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmFltMask_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmDelayOn_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmDelayOff_2.Read(GlobalVars.addrSlave) OrElse
                 Not AlrmThrLow_2.Read(GlobalVars.addrSlave) OrElse
                 Not AlrmThrLowHyst_2.Read(GlobalVars.addrSlave) OrElse
               Not AlrmThrHigh_2.Read(GlobalVars.addrSlave) OrElse
                 Not AlrmThrHighHyst_2.Read(GlobalVars.addrSlave) OrElse
            Not Out1_SinkSource.Read(GlobalVars.addrSlave) OrElse
          Not Out2_SinkSource.Read(GlobalVars.addrSlave) OrElse
            Not Out1_Damp.Read(GlobalVars.addrSlave) OrElse
          Not Out2_Damp.Read(GlobalVars.addrSlave) OrElse
             Not SensCVD_A.Read(GlobalVars.addrSlave) OrElse
             Not SensCVD_B.Read(GlobalVars.addrSlave) OrElse
             Not SensCVD_C.Read(GlobalVars.addrSlave) OrElse
             Not SensCVD_R0.Read(GlobalVars.addrSlave) OrElse
             Not SensCVD_TMIN.Read(GlobalVars.addrSlave) OrElse
             Not SensCVD_TMAX.Read(GlobalVars.addrSlave) OrElse
             Not SensCVD_MINSPAN.Read(GlobalVars.addrSlave) OrElse
              Not Custom_Family.Read(GlobalVars.addrSlave) OrElse
             Not Custom_Tmin.Read(GlobalVars.addrSlave) OrElse
             Not Custom_Tmax.Read(GlobalVars.addrSlave) OrElse
             Not Custom_TStep.Read(GlobalVars.addrSlave) OrElse
             Not Custom_MinSpan.Read(GlobalVars.addrSlave) OrElse
             Not Custom_Values.Read(GlobalVars.addrSlave) OrElse
              Not  Out1_Speed.Read(GlobalVars.addrSlave) OrElse
              Not  Out2_Speed.Read(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function


        ''' <summary>
        ''' Same short-circuit rule as Read: the first failed Write ends the chain. Settings
        ''' already sent stay on the device, so a False result can leave it with a mix of old
        ''' and new configuration. Custom_Values and the two output speeds are written last.
        ''' </summary>
        Public Function Write() As Boolean


            ' Write covers the same 92 fields as Read. The only order difference is that both
            ' CjExtType fields go after Out2_Damp rather than after Ch1_CjnFixVal. Configurator is
            ' written first, so a failure there stops the call before any other setting is sent.
            If Not Configurator.Write(GlobalVars.addrSlave) OrElse
            Not FltOnBus.Write(GlobalVars.addrSlave) OrElse
            Not Ch1Tag.Write(GlobalVars.addrSlave) OrElse
            Not Ch2Tag.Write(GlobalVars.addrSlave) OrElse
            Not InToAlr1.Write(GlobalVars.addrSlave) OrElse
            Not InToAlr2.Write(GlobalVars.addrSlave) OrElse
            Not InToAO1.Write(GlobalVars.addrSlave) OrElse
            Not InTOAO2.Write(GlobalVars.addrSlave) OrElse
             Not IntSpeed.Write(GlobalVars.addrSlave) OrElse
            Not Ch1_SensFamily.Write(GlobalVars.addrSlave) OrElse
            Not Ch1_SensCfg.Write(GlobalVars.addrSlave) OrElse
            Not Ch1_SensType.Write(GlobalVars.addrSlave) OrElse
            Not Ch1_BrnoutDisable.Write(GlobalVars.addrSlave) OrElse
            Not Ch1_CjnComp.Write(GlobalVars.addrSlave) OrElse
              Not Ch1_DampFactor.Write(GlobalVars.addrSlave) OrElse
            Not Ch2_SensFamily.Write(GlobalVars.addrSlave) OrElse
            Not Ch2_SensCfg.Write(GlobalVars.addrSlave) OrElse
            Not Ch2_SensType.Write(GlobalVars.addrSlave) OrElse
            Not Ch2_BrnoutDisable.Write(GlobalVars.addrSlave) OrElse
            Not Ch2_CjnComp.Write(GlobalVars.addrSlave) OrElse
              Not Ch2_DampFactor.Write(GlobalVars.addrSlave) OrElse
            Not Ch1_CjnFixVal.Write(GlobalVars.addrSlave) OrElse
            Not  Ch1_Sens2W_CORR.Write(GlobalVars.addrSlave) OrElse
             Not Ch1_RTD_Mult.Write(GlobalVars.addrSlave) OrElse
             Not Ch2_CjnFixVal.Write(GlobalVars.addrSlave) OrElse
             Not  Ch2_Sens2W_CORR.Write(GlobalVars.addrSlave) OrElse
             Not Ch2_RTD_Mult.Write(GlobalVars.addrSlave) OrElse
             Not   Out1_DownScale.Write(GlobalVars.addrSlave) OrElse
             Not  Out1_UpScale.Write(GlobalVars.addrSlave) OrElse
            Not   Out1_URange.Write(GlobalVars.addrSlave) OrElse
            Not   Out1_ORange.Write(GlobalVars.addrSlave) OrElse
            Not   Out1_FaultValue.Write(GlobalVars.addrSlave) OrElse
            Not   Out1_FltMask.Write(GlobalVars.addrSlave) OrElse
             Not   Out1_FrcCmd.Write(GlobalVars.addrSlave) OrElse
         Not   Out1_FrcVal.Write(GlobalVars.addrSlave) OrElse
             Not   In1_DownScale.Write(GlobalVars.addrSlave) OrElse
            Not   In1_UpScale.Write(GlobalVars.addrSlave) OrElse
             Not   Out2_DownScale.Write(GlobalVars.addrSlave) OrElse
             Not  Out2_UpScale.Write(GlobalVars.addrSlave) OrElse
            Not   Out2_URange.Write(GlobalVars.addrSlave) OrElse
            Not   Out2_ORange.Write(GlobalVars.addrSlave) OrElse
            Not   Out2_FaultValue.Write(GlobalVars.addrSlave) OrElse
            Not   Out2_FltMask.Write(GlobalVars.addrSlave) OrElse
             Not   Out2_FrcCmd.Write(GlobalVars.addrSlave) OrElse
         Not   Out2_FrcVal.Write(GlobalVars.addrSlave) OrElse
             Not   In2_DownScale.Write(GlobalVars.addrSlave) OrElse
            Not   In2_UpScale.Write(GlobalVars.addrSlave) OrElse
               Not AlrmCfg_1.Write(GlobalVars.addrSlave) OrElse
               Not AlrmAckCfg_1.Write(GlobalVars.addrSlave) OrElse
               Not AlrmLockCfg_1.Write(GlobalVars.addrSlave) OrElse
               Not AlrmContact_1.Write(GlobalVars.addrSlave) OrElse
              Not AlrmFltCfg_1.Write(GlobalVars.addrSlave) OrElse
              Not AlrmFltMask_1.Write(GlobalVars.addrSlave) OrElse
              Not AlrmDelayOn_1.Write(GlobalVars.addrSlave) OrElse
              Not AlrmDelayOff_1.Write(GlobalVars.addrSlave) OrElse
                 Not AlrmThrLow_1.Write(GlobalVars.addrSlave) OrElse
                Not AlrmThrLowHyst_1.Write(GlobalVars.addrSlave) OrElse
               Not AlrmThrHigh_1.Write(GlobalVars.addrSlave) OrElse
                    Not AlrmThrHighHyst_1.Write(GlobalVars.addrSlave) OrElse
               Not AlrmCfg_2.Write(GlobalVars.addrSlave) OrElse
               Not AlrmAckCfg_2.Write(GlobalVars.addrSlave) OrElse
               Not AlrmLockCfg_2.Write(GlobalVars.addrSlave) OrElse
               Not AlrmContact_2.Write(GlobalVars.addrSlave) OrElse
              Not AlrmFltCfg_2.Write(GlobalVars.addrSlave) OrElse
              Not AlrmFltMask_2.Write(GlobalVars.addrSlave) OrElse
              Not AlrmDelayOn_2.Write(GlobalVars.addrSlave) OrElse
              Not AlrmDelayOff_2.Write(GlobalVars.addrSlave) OrElse
                 Not AlrmThrLow_2.Write(GlobalVars.addrSlave) OrElse
                Not AlrmThrLowHyst_2.Write(GlobalVars.addrSlave) OrElse
               Not AlrmThrHigh_2.Write(GlobalVars.addrSlave) OrElse
                    Not AlrmThrHighHyst_2.Write(GlobalVars.addrSlave) OrElse
           Not Out1_SinkSource.Write(GlobalVars.addrSlave) OrElse
            Not Out2_SinkSource.Write(GlobalVars.addrSlave) OrElse
            Not Out1_Damp.Write(GlobalVars.addrSlave) OrElse
            Not Out2_Damp.Write(GlobalVars.addrSlave) OrElse
                Not Ch1_CjExtType.Write(GlobalVars.addrSlave) OrElse
            Not Ch2_CjExtType.Write(GlobalVars.addrSlave) OrElse
             Not SensCVD_A.Write(GlobalVars.addrSlave) OrElse
             Not SensCVD_B.Write(GlobalVars.addrSlave) OrElse
             Not SensCVD_C.Write(GlobalVars.addrSlave) OrElse
             Not SensCVD_R0.Write(GlobalVars.addrSlave) OrElse
             Not SensCVD_TMIN.Write(GlobalVars.addrSlave) OrElse
             Not SensCVD_TMAX.Write(GlobalVars.addrSlave) OrElse
             Not SensCVD_MINSPAN.Write(GlobalVars.addrSlave) OrElse
              Not Custom_Family.Write(GlobalVars.addrSlave) OrElse
             Not Custom_Tmin.Write(GlobalVars.addrSlave) OrElse
             Not Custom_Tmax.Write(GlobalVars.addrSlave) OrElse
             Not Custom_TStep.Write(GlobalVars.addrSlave) OrElse
             Not Custom_MinSpan.Write(GlobalVars.addrSlave) OrElse
             Not Custom_Values.Write(GlobalVars.addrSlave) OrElse
              Not  Out1_Speed.Write(GlobalVars.addrSlave) OrElse
              Not  Out2_Speed.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function


    End Class

    ''' <summary>
    ''' Live input values, read only, with no Write. Channel 1 uses 1500 to 1507 and channel 2
    ''' uses 1600 to 1607.
    ''' </summary>
    Public Class InputData


        Public Ch1_SensValue As New VarSLong(1500, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_CjnValue As New VarSLong(1502, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_SensTemp As New VarSLong(1504, 0, Cmd_enum.ReadHoldSingle)
        Public Ch1_CjnTemp As New VarSLong(1506, 0, Cmd_enum.ReadHoldSingle)

        Public Ch2_SensValue As New VarSLong(1600, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_CjnValue As New VarSLong(1602, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_SensTemp As New VarSLong(1604, 0, Cmd_enum.ReadHoldSingle)
        Public Ch2_CjnTemp As New VarSLong(1606, 0, Cmd_enum.ReadHoldSingle)


        ''' <summary>
        ''' Eight calls are made, channel 1 then channel 2, each in address order. The first failed
        ''' Read stops the chain: if Ch1_SensValue fails, the other seven are not requested on this
        ''' call.
        ''' </summary>
        Public Function Read() As Boolean

            If Not Ch1_SensValue.Read(GlobalVars.addrSlave) OrElse
              Not Ch1_CjnValue.Read(GlobalVars.addrSlave) OrElse
              Not Ch1_SensTemp.Read(GlobalVars.addrSlave) OrElse
              Not Ch1_CjnTemp.Read(GlobalVars.addrSlave) OrElse
              Not Ch2_SensValue.Read(GlobalVars.addrSlave) OrElse
              Not Ch2_CjnValue.Read(GlobalVars.addrSlave) OrElse
              Not Ch2_SensTemp.Read(GlobalVars.addrSlave) OrElse
              Not Ch2_CjnTemp.Read(GlobalVars.addrSlave) Then
                Return False
            End If
            ' Reached only after all eight Reads returned True.
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Identity group whose Read and Write cover the same three fields in the same order, with
    ''' instCode first.
    ''' </summary>
    Public Class ModuleData
        ''' <summary>
        ''' Identity values are single 16-bit registers at 2, 3 and 4.
        ''' </summary>
        Public instCode As New VarUshort(2, 0, Cmd_enum.ReadHoldSingle)
        Public optCode As New VarUshort(3, 0, Cmd_enum.ReadHoldSingle)
        Public hwCode As New VarUshort(4, 0, Cmd_enum.ReadHoldSingle)

        ''' <summary>
        ''' The first failing field ends the chain, so hwCode is requested only after instCode and
        ''' optCode both succeed.
        ''' </summary>
        Public Function Read() As Boolean

            If Not instCode.Read(GlobalVars.addrSlave) OrElse
             Not optCode.Read(GlobalVars.addrSlave) OrElse
             Not hwCode.Read(GlobalVars.addrSlave) Then
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Write sends the three identity values held in these fields to registers 2 to 4, stopping
        ''' at the first failure just as Read does.
        ''' </summary>
        Public Function Write() As Boolean

            If Not instCode.Write(GlobalVars.addrSlave) OrElse
            Not optCode.Write(GlobalVars.addrSlave) OrElse
            Not hwCode.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function

    End Class

    ''' <summary>
    ''' Command triggers. Every field targets register 100, and its second argument is the
    ''' command code that gets written. Code 10 stores everything, 15 and 16 reset the heads,
    ''' and 17 to 24 run the output zero, span and full-scale operations. These are commands,
    ''' not stored values, so the class has no Read.
    ''' </summary>
    Public Class ModuleStore

        ''' <summary>
        ''' All_EpWrite, code 10, is the only field that Write uses. Each trigger is a separate
        ''' VarUshort at register 100, so every command is one single-register write whose value
        ''' comes from its constructor rather than from the caller.
        ''' </summary>
        Public All_EpWrite As New VarUshort(100, 10, Cmd_enum.WriteHoldSingle)
        Public Head1_SensTmpReset As New VarUshort(100, 15, Cmd_enum.WriteHoldSingle)
        Public Head2_SensTmpReset As New VarUshort(100, 16, Cmd_enum.WriteHoldSingle)
        ''' <summary>
        ''' Within this class, codes 17 and 18 are sent only by ZeroOut1_Calib and ZeroOut2_Calib.
        ''' </summary>
        Public ZeroOut1_EpWrite As New VarUshort(100, 17, Cmd_enum.WriteHoldSingle)
        Public ZeroOut2_EpWrite As New VarUshort(100, 18, Cmd_enum.WriteHoldSingle)
        ''' <summary>
        ''' Within this class, codes 19 and 20 are sent only by SpanOut1_Calib and SpanOut2_Calib.
        ''' </summary>
        Public SpanOut1_EpWrite As New VarUshort(100, 19, Cmd_enum.WriteHoldSingle)
        Public SpanOut2_EpWrite As New VarUshort(100, 20, Cmd_enum.WriteHoldSingle)
        ''' <summary>
        ''' Codes 21 and 22 are sent together by LoadFS.
        ''' </summary>
        Public Out1_Load_FS_EpWrite As New VarUshort(100, 21, Cmd_enum.WriteHoldSingle)
        Public Out2_Load_FS_EpWrite As New VarUshort(100, 22, Cmd_enum.WriteHoldSingle)
        ''' <summary>
        ''' Codes 23 and 24 are sent together by StoreFS.
        ''' </summary>
        Public Out1_Store_FS_EpWrite As New VarUshort(100, 23, Cmd_enum.WriteHoldSingle)
        Public Out2_Store_FS_EpWrite As New VarUshort(100, 24, Cmd_enum.WriteHoldSingle)
        ' Code 13 applies new Modbus settings, as in the D5264S command set (003 Collections.vb).
        Public ModbusReset As New VarUshort(100, 13, Cmd_enum.WriteHoldSingle)

        ''' <summary>
        ''' Only code 10 is sent. This call does not write the values of the other groups.
        ''' </summary>
        Public Function Write() As Boolean

            If Not All_EpWrite.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True
        End Function

        ''' <summary>
        ''' Codes 15 and 16 go to the same register one after the other. Code 16 is sent only if
        ''' the write of 15 reported success.
        ''' </summary>
        Public Function HeadReset() As Boolean

            ' A False result here does not say which head was missed. It can mean that code 15
            ' failed, or that 15 succeeded and 16 failed.
            If Not Head1_SensTmpReset.Write(GlobalVars.addrSlave) OrElse
                Not Head2_SensTmpReset.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' One head at a time, for the monitor's reset buttons: code 15 or code 16.
        ''' </summary>
        Public Function Head1_Reset() As Boolean
            Return Head1_SensTmpReset.Write(GlobalVars.addrSlave)
        End Function
        ''' <summary>
        ''' Head2_Reset sends code 16 on its own, whatever became of any earlier code 15, unlike
        ''' HeadReset.
        ''' </summary>
        Public Function Head2_Reset() As Boolean
            Return Head2_SensTmpReset.Write(GlobalVars.addrSlave)
        End Function

        ''' <summary>
        ''' MBus_Reset returns the Write result for code 13 unchanged. This method leaves
        ''' GlobalVars.addrSlave as it is, and later calls still go to that address.
        ''' </summary>
        Public Function MBus_Reset() As Boolean
            Return ModbusReset.Write(GlobalVars.addrSlave)
        End Function

        ''' <summary>
        ''' Code 21 for output 1, then code 22 for output 2. Code 22 is sent only if the first
        ''' write succeeded.
        ''' </summary>
        Public Function LoadFS() As Boolean

            ' LoadFS returns False both when code 21 fails and when 21 succeeds but 22 fails, so
            ' the caller cannot tell whether output 1's command was already accepted.
            If Not Out1_Load_FS_EpWrite.Write(GlobalVars.addrSlave) OrElse
                Not Out2_Load_FS_EpWrite.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' Code 23 for output 1, then code 24 for output 2, with the same rule that the second
        ''' is sent only after the first succeeds.
        ''' </summary>
        Public Function StoreFS() As Boolean

            ' A False result here can follow a successful code 23, so output 1's command may
            ' already have been accepted while output 2's was not.
            If Not Out1_Store_FS_EpWrite.Write(GlobalVars.addrSlave) OrElse
                Not Out2_Store_FS_EpWrite.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True
        End Function

        ''' <summary>
        ''' Each of these four calls sends one code to register 100: 17 and 18 for the zero of
        ''' outputs 1 and 2, and 19 and 20 for their span.
        ''' </summary>
        Public Function ZeroOut1_Calib() As Boolean

            ' The result is exactly that of the single Write; the If only turns it into an
            ' explicit True or False.
            If Not ZeroOut1_EpWrite.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True
        End Function
        ''' <summary>
        ''' Sends code 17's counterpart for output 2, code 18, as a single write with no other
        ''' command around it.
        ''' </summary>
        Public Function ZeroOut2_Calib() As Boolean

            If Not ZeroOut2_EpWrite.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True
        End Function
        ''' <summary>
        ''' Sends code 19 for output 1 alone, without touching output 2's span.
        ''' </summary>
        Public Function SpanOut1_Calib() As Boolean

            If Not SpanOut1_EpWrite.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True
        End Function
        ''' <summary>
        ''' Sends code 20. Like the other three calibration calls, it sends no other output's
        ''' command.
        ''' </summary>
        Public Function SpanOut2_Calib() As Boolean

            If Not SpanOut2_EpWrite.Write(GlobalVars.addrSlave) Then
                Return False
            End If

            Return True
        End Function

    End Class

#End Region

End Class
