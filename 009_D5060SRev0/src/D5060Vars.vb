' Groups the Modbus variables of one module into sets: calibration, configuration, output debug,
' monitor and tag values, plus a set of single-register commands. Each set owns its variable
' objects and has methods that call Read or Write on them one after another against addrSlave. A
' D5060Vars instance creates one of each set when it is constructed, so callers reach the module
' through those fields rather than building sets themselves. Each group method returns False at
' the first variable that fails, so earlier variables are already updated and later ones are
' untouched. ConfigData and TagData can also be saved to and loaded from binary streams, where the
' order of the calls is the stream layout.
Imports CommonDll.Modbus_Vars
Imports CommonDll.ModbusServices

''' <summary>
''' Every group field is initialised with New at construction, so none of them starts as Nothing.
''' Callers share these instances, so a value read into one group stays there until the next Read or
''' ReadFromFile on that group replaces it.
''' </summary>
Public Class D5060Vars
    Friend CalibInfo As New CalibData
    Friend TagInfo As New TagData
    ''' <summary>
    ''' Unlike the other groups, Command has no combined Read or Write; each command is sent on its
    ''' own through a dedicated ModuleStore method.
    ''' </summary>
    Friend Command As New ModuleStore
    Friend ConfigInfo As New ConfigData
    Friend DebugInfo As New DebugData
    Friend MonitorInfo As New MonitorData

#Region "Calibration"
    ''' <summary>
    ''' Input values are VarUshort at 500+100 to 500+103 (600 to 603), one apart. Output current and
    ''' voltage values are VarULong at 700+100 to 700+114 (800 to 814), two apart. A new field has
    ''' to keep that spacing so that it does not reuse an existing offset. This group has no file
    ''' save or load methods.
    ''' </summary>
    Friend Class CalibData
        Public InFreqLowMeas As New VarUshort(500 + 100, 0, Cmd_enum.ReadInputRegisters, 0)
        Public InFreqLowFrcd As New VarUshort(500 + 101, 0, Cmd_enum.ReadInputRegisters, 0)
        Public InFreqHighMeas As New VarUshort(500 + 102, 0, Cmd_enum.ReadInputRegisters, 0)
        Public InFreqHighFrcd As New VarUshort(500 + 103, 0, Cmd_enum.ReadInputRegisters, 0)
        ''' <summary>
        ''' For current, Frcd takes the lower offset of each pair (800, 804) and Meas the higher
        ''' (802, 806). Voltage pairs are the other way round: Meas at 808 and 812, Frcd at 810 and
        ''' 814.
        ''' </summary>
        Public OutCurrLowFrcd As New VarULong(700 + 100, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutCurrLowMeas As New VarULong(700 + 102, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutCurrHighFrcd As New VarULong(700 + 104, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutCurrHighMeas As New VarULong(700 + 106, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutVoltLowMeas As New VarULong(700 + 108, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutVoltLowFrcd As New VarULong(700 + 110, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutVoltHighMeas As New VarULong(700 + 112, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutVoltHighFrcd As New VarULong(700 + 114, 0, Cmd_enum.ReadInputRegisters, 0)

        ''' <summary>
        ''' Each variable is read in the listed order, which is the order of the bus transactions.
        ''' For current, Meas is fetched before Frcd even though the fields are declared the other
        ''' way round. If OutCurrLowFrcd fails, the four input values and OutCurrLowMeas already
        ''' hold new data and the remaining six keep their old contents. The caller then receives
        ''' False, with no indication of which variable failed.
        ''' </summary>
        Public Function Read() As Boolean
            If Not InFreqLowMeas.Read(addrSlave) Then Return False
            If Not InFreqLowFrcd.Read(addrSlave) Then Return False
            If Not InFreqHighMeas.Read(addrSlave) Then Return False
            If Not InFreqHighFrcd.Read(addrSlave) Then Return False

            If Not OutCurrLowMeas.Read(addrSlave) Then Return False
            If Not OutCurrLowFrcd.Read(addrSlave) Then Return False
            If Not OutCurrHighMeas.Read(addrSlave) Then Return False
            If Not OutCurrHighFrcd.Read(addrSlave) Then Return False

            If Not OutVoltLowMeas.Read(addrSlave) Then Return False
            If Not OutVoltLowFrcd.Read(addrSlave) Then Return False
            If Not OutVoltHighMeas.Read(addrSlave) Then Return False
            If Not OutVoltHighFrcd.Read(addrSlave) Then Return False


            Return True

        End Function
        ''' <summary>
        ''' Sends the in-memory values in the same order as Read and stops at the first failure in
        ''' the same way. A False result can therefore mean the module has already received some of
        ''' the twelve values.
        ''' </summary>
        Public Function Write() As Boolean
            If Not InFreqLowMeas.Write(addrSlave) Then Return False
            If Not InFreqLowFrcd.Write(addrSlave) Then Return False
            If Not InFreqHighMeas.Write(addrSlave) Then Return False
            If Not InFreqHighFrcd.Write(addrSlave) Then Return False

            If Not OutCurrLowMeas.Write(addrSlave) Then Return False
            If Not OutCurrLowFrcd.Write(addrSlave) Then Return False
            If Not OutCurrHighMeas.Write(addrSlave) Then Return False
            If Not OutCurrHighFrcd.Write(addrSlave) Then Return False

            If Not OutVoltLowMeas.Write(addrSlave) Then Return False
            If Not OutVoltLowFrcd.Write(addrSlave) Then Return False
            If Not OutVoltHighMeas.Write(addrSlave) Then Return False
            If Not OutVoltHighFrcd.Write(addrSlave) Then Return False

            Return True

        End Function

    End Class
#End Region
#Region "Configuration"
    ''' <summary>
    ''' List of the variables to be displayed in Configuration TAB
    ''' </summary>
    Friend Class ConfigData
        ''' <summary>
        ''' Input settings are VarUshort at 500 to 503. Output settings are VarULong at 700 to 714
        ''' and alarm settings VarULong at 900 to 916, both stepping by 2. For example, OutORange is
        ''' 700+6 = 706 and AlrmNOContact is 900+16 = 916. CalibData uses the same 500 and 700 bases
        ''' with 100 added, so the offsets here stay below 100 within each base.
        ''' </summary>
        Public InputFreqRange As New VarUshort(500 + 0, 0, Cmd_enum.ReadInputRegisters, 0)
        Public InputDownScale As New VarUshort(500 + 1, 0, Cmd_enum.ReadInputRegisters, 0)
        Public InputUpScale As New VarUshort(500 + 2, 0, Cmd_enum.ReadInputRegisters, 0)
        Public InputFltEnable As New VarUshort(500 + 3, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutDScale As New VarULong(700 + 0, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutUScale As New VarULong(700 + 2, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutURange As New VarULong(700 + 4, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutORange As New VarULong(700 + 6, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutFltValue As New VarULong(700 + 8, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutDFactor As New VarULong(700 + 10, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutType As New VarULong(700 + 12, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutDivder As New VarULong(700 + 14, 0, Cmd_enum.ReadInputRegisters, 0)

        Public AlrmCfg As New VarULong(900 + 0, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmFltCfg As New VarULong(900 + 2, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmOnDelay As New VarULong(900 + 4, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmOffDelay As New VarULong(900 + 6, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmLowThr As New VarULong(900 + 8, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmLowThrHyst As New VarULong(900 + 10, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmHighThr As New VarULong(900 + 12, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmHighThrHyst As New VarULong(900 + 14, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrmNOContact As New VarULong(900 + 16, 0, Cmd_enum.ReadInputRegisters, 0)


        ''' <summary>
        ''' Reads all the variables of the corresponding Module to the computer memory using the serial port
        ''' </summary>
        ''' <returns>true if read was successfully made, false otherwise</returns>
        Public Function Read() As Boolean
            ' The call order is the bus order, not the declaration order. OutORange is read before
            ' OutURange and AlrmOffDelay before AlrmOnDelay. A False result leaves the variables
            ' before the failing one refreshed and those after it as they were.
            If Not InputFreqRange.Read(addrSlave) Then Return False
            If Not InputDownScale.Read(addrSlave) Then Return False
            If Not InputUpScale.Read(addrSlave) Then Return False
            If Not InputFltEnable.Read(addrSlave) Then Return False

            If Not OutDScale.Read(addrSlave) Then Return False
            If Not OutUScale.Read(addrSlave) Then Return False
            If Not OutORange.Read(addrSlave) Then Return False
            If Not OutURange.Read(addrSlave) Then Return False
            If Not OutFltValue.Read(addrSlave) Then Return False
            If Not OutDFactor.Read(addrSlave) Then Return False
            If Not OutType.Read(addrSlave) Then Return False
            If Not OutDivder.Read(addrSlave) Then Return False

            If Not AlrmCfg.Read(addrSlave) Then Return False
            If Not AlrmFltCfg.Read(addrSlave) Then Return False
            If Not AlrmOffDelay.Read(addrSlave) Then Return False
            If Not AlrmOnDelay.Read(addrSlave) Then Return False
            If Not AlrmLowThr.Read(addrSlave) Then Return False
            If Not AlrmLowThrHyst.Read(addrSlave) Then Return False
            If Not AlrmHighThr.Read(addrSlave) Then Return False
            If Not AlrmHighThrHyst.Read(addrSlave) Then Return False
            If Not AlrmNOContact.Read(addrSlave) Then Return False

            Return True
        End Function

        ''' <summary>
        ''' Write all the variables from the computer memory back to the corresponding Module using the serial port
        ''' </summary>
        ''' <returns>true if write was successfully made, false otherwise</returns>
        Public Function Write() As Boolean
            ' Uses the same order and early exit as Read. If InputUpScale fails, InputFreqRange
            ' and InputDownScale have already been sent and nothing from OutDScale onward is sent.
            If Not InputFreqRange.Write(addrSlave) Then Return False
            If Not InputDownScale.Write(addrSlave) Then Return False
            If Not InputUpScale.Write(addrSlave) Then Return False
            If Not InputFltEnable.Write(addrSlave) Then Return False
            If Not OutDScale.Write(addrSlave) Then Return False
            If Not OutUScale.Write(addrSlave) Then Return False
            If Not OutORange.Write(addrSlave) Then Return False
            If Not OutURange.Write(addrSlave) Then Return False
            If Not OutFltValue.Write(addrSlave) Then Return False
            If Not OutDFactor.Write(addrSlave) Then Return False
            If Not OutType.Write(addrSlave) Then Return False
            If Not OutDivder.Write(addrSlave) Then Return False
            If Not AlrmCfg.Write(addrSlave) Then Return False
            If Not AlrmFltCfg.Write(addrSlave) Then Return False
            If Not AlrmOffDelay.Write(addrSlave) Then Return False
            If Not AlrmOnDelay.Write(addrSlave) Then Return False
            If Not AlrmLowThr.Write(addrSlave) Then Return False
            If Not AlrmLowThrHyst.Write(addrSlave) Then Return False
            If Not AlrmHighThr.Write(addrSlave) Then Return False
            If Not AlrmHighThrHyst.Write(addrSlave) Then Return False
            If Not AlrmNOContact.Write(addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Fields are taken from the reader strictly in sequence, and that sequence is the file
        ''' layout. It must match the order of the calls in WriteToFile one for one, because a
        ''' BinaryReader carries no field names. Inserting, removing or reordering a call on one
        ''' side without the same change on the other shifts every later value.
        ''' </summary>
        Public Function ReadFromFile(ByVal br As System.IO.BinaryReader) As Boolean
            ' Any exception raised during the sequence is caught and returned as False. Fields
            ' read before the exception are already overwritten, and the reader is left partway
            ' through the stream.
            Try
                InputFreqRange.ReadFromFile(br)
                InputDownScale.ReadFromFile(br)
                InputUpScale.ReadFromFile(br)
                InputFltEnable.ReadFromFile(br)

                OutDScale.ReadFromFile(br)
                OutUScale.ReadFromFile(br)
                OutORange.ReadFromFile(br)
                OutURange.ReadFromFile(br)
                OutFltValue.ReadFromFile(br)
                OutDFactor.ReadFromFile(br)
                OutType.ReadFromFile(br)
                OutDivder.ReadFromFile(br)

                ' The alarm block follows the output block in the stream, in the same sequence
                ' WriteToFile uses for it.
                AlrmCfg.ReadFromFile(br)
                AlrmFltCfg.ReadFromFile(br)
                AlrmOffDelay.ReadFromFile(br)
                AlrmLowThr.ReadFromFile(br)
                AlrmLowThrHyst.ReadFromFile(br)
                AlrmHighThr.ReadFromFile(br)
                AlrmHighThrHyst.ReadFromFile(br)
                AlrmNOContact.ReadFromFile(br)



            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function
        ''' <summary>
        ''' Emits the layout that ReadFromFile consumes, in the same call order. The caller owns the
        ''' writer and its position. If an exception occurs, part of the data may already be in the
        ''' stream when False is returned.
        ''' </summary>
        Public Function WriteToFile(ByVal bw As System.IO.BinaryWriter) As Boolean
            Try
                InputFreqRange.WriteToFile(bw)
                InputDownScale.WriteToFile(bw)
                InputUpScale.WriteToFile(bw)
                InputFltEnable.WriteToFile(bw)

                OutDScale.WriteToFile(bw)
                OutUScale.WriteToFile(bw)
                OutORange.WriteToFile(bw)
                OutURange.WriteToFile(bw)
                OutFltValue.WriteToFile(bw)
                OutDFactor.WriteToFile(bw)
                OutType.WriteToFile(bw)
                OutDivder.WriteToFile(bw)


                AlrmCfg.WriteToFile(bw)
                AlrmFltCfg.WriteToFile(bw)
                AlrmOffDelay.WriteToFile(bw)
                AlrmLowThr.WriteToFile(bw)
                AlrmLowThrHyst.WriteToFile(bw)
                AlrmHighThr.WriteToFile(bw)
                AlrmHighThrHyst.WriteToFile(bw)
                AlrmNOContact.WriteToFile(bw)


            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function
    End Class
#End Region
#Region "Output Debug"
    ''' <summary>
    ''' Eight VarULong variables at 1100 to 1114, stepping by 2. Read and Write both process them in
    ''' declaration order. This group has no file save or load methods.
    ''' </summary>
    Friend Class DebugData

        Public MainSw As New VarULong(1100, 0, Cmd_enum.ReadInputRegisters, 0)
        Public GreenLedCommand As New VarULong(1100 + 2, 0, Cmd_enum.ReadInputRegisters, 0)
        Public YellowLedCommand As New VarULong(1100 + 4, 0, Cmd_enum.ReadInputRegisters, 0)
        Public RedLedCommand As New VarULong(1100 + 6, 0, Cmd_enum.ReadInputRegisters, 0)
        Public AlrOutContact As New VarULong(1100 + 8, 0, Cmd_enum.ReadInputRegisters, 0)
        Public CumFltLed As New VarULong(1100 + 10, 0, Cmd_enum.ReadInputRegisters, 0)
        Public SensFrcdValue As New VarULong(1100 + 12, 0, Cmd_enum.ReadInputRegisters, 0)
        Public OutFrcdValue As New VarULong(1100 + 14, 0, Cmd_enum.ReadInputRegisters, 0)

        ''' <summary>
        ''' Stops at the first failure. For example, if RedLedCommand fails, MainSw and the green
        ''' and yellow values are refreshed, and the last four keep their previous contents.
        ''' </summary>
        Public Function Read() As Boolean
            If Not MainSw.Read(addrSlave) Then Return False
            If Not GreenLedCommand.Read(addrSlave) Then Return False
            If Not YellowLedCommand.Read(addrSlave) Then Return False
            If Not RedLedCommand.Read(addrSlave) Then Return False
            If Not AlrOutContact.Read(addrSlave) Then Return False
            If Not CumFltLed.Read(addrSlave) Then Return False
            If Not SensFrcdValue.Read(addrSlave) Then Return False
            If Not OutFrcdValue.Read(addrSlave) Then Return False



            Return True
        End Function

        ''' <summary>
        ''' Writes all eight values in the same order as Read. A failure partway through leaves the
        ''' module holding new values for the earlier variables only.
        ''' </summary>
        Public Function Write() As Boolean
            If Not MainSw.Write(addrSlave) Then Return False
            If Not GreenLedCommand.Write(addrSlave) Then Return False
            If Not YellowLedCommand.Write(addrSlave) Then Return False
            If Not RedLedCommand.Write(addrSlave) Then Return False
            If Not AlrOutContact.Write(addrSlave) Then Return False
            If Not CumFltLed.Write(addrSlave) Then Return False
            If Not SensFrcdValue.Write(addrSlave) Then Return False
            If Not OutFrcdValue.Write(addrSlave) Then Return False

            Return True
        End Function


    End Class
#End Region


#Region "Monitor"
    ''' <summary>
    ''' Only Read is defined, so values in this group go from the module into memory and this class
    ''' never writes them back.
    ''' </summary>
    Friend Class MonitorData

        Public InFreqLF As New VarULong(1000, 0, Cmd_enum.ReadInputRegisters, 0) ' 1000
        Public InFreqHF As New VarULong(1000 + 2, 0, Cmd_enum.ReadInputRegisters, 0)  ' 1002
        Public InFreq As New VarULong(1000 + 4, 0, Cmd_enum.ReadInputRegisters, 0)   ' 1004
        Public SensFault As New VarULong(1000 + 6, 0, Cmd_enum.ReadInputRegisters, 0)  ' 1006
        Public OutCurr As New VarULong(1000 + 8, 0, Cmd_enum.ReadInputRegisters, 0)     ' 1008
        Public AlrmSts As New VarULong(1000 + 10, 0, Cmd_enum.ReadInputRegisters, 0)   ' 1010
        Public OutFreq As New VarULong(1000 + 12, 0, Cmd_enum.ReadInputRegisters, 0)   ' 1012
        Public CumFault As New VarULong(1000 + 14, 0, Cmd_enum.ReadInputRegisters, 0)   ' 1014


        ''' <summary>
        ''' Reads in ascending register order from 1000 to 1014. On a failure, the variables after
        ''' the failing one keep their values from the previous successful read, so a display built
        ''' from this group can mix old and new data.
        ''' </summary>
        Public Function Read() As Boolean
            If Not InFreqLF.Read(addrSlave) Then Return False
            If Not InFreqHF.Read(addrSlave) Then Return False
            If Not InFreq.Read(addrSlave) Then Return False
            If Not SensFault.Read(addrSlave) Then Return False
            If Not OutCurr.Read(addrSlave) Then Return False
            If Not AlrmSts.Read(addrSlave) Then Return False
            If Not OutFreq.Read(addrSlave) Then Return False
            If Not CumFault.Read(addrSlave) Then Return False

            Return True
        End Function

    End Class
#End Region
    ''' <summary>
    ''' All seventeen command variables use 100 as the first constructor argument and the
    ''' WriteSingleRegister kind. They differ only in the second argument, 0 through 16. Each Write
    ''' method sends exactly one of them and returns that single call's result, so there is no
    ''' partial-write case here. The order of the commands is left entirely to the caller.
    ''' </summary>
    Public Class ModuleStore

        ''' <summary>
        ''' NoCmd and NotSupported have no Write method in this class, unlike the other fifteen
        ''' command variables.
        ''' </summary>
        Friend NoCmd As New VarUshort(100, 0, Cmd_enum.WriteSingleRegister, 0)
        Friend Id As New VarUshort(100, 1, Cmd_enum.WriteSingleRegister, 0)
        Friend CommonCfg As New VarUshort(100, 2, Cmd_enum.WriteSingleRegister, 0)
        Friend NotSupported As New VarUshort(100, 3, Cmd_enum.WriteSingleRegister, 0)
        Friend Tag As New VarUshort(100, 4, Cmd_enum.WriteSingleRegister, 0)
        Friend InCfg As New VarUshort(100, 5, Cmd_enum.WriteSingleRegister, 0)
        Friend InCalib As New VarUshort(100, 6, Cmd_enum.WriteSingleRegister, 0)
        Friend OutCfg As New VarUshort(100, 7, Cmd_enum.WriteSingleRegister, 0)
        Friend OutCalib As New VarUshort(100, 8, Cmd_enum.WriteSingleRegister, 0)
        Friend AlarmCfg As New VarUshort(100, 9, Cmd_enum.WriteSingleRegister, 0)
        Friend AllParams As New VarUshort(100, 10, Cmd_enum.WriteSingleRegister, 0)
        Friend EEPROMselfTest As New VarUshort(100, 11, Cmd_enum.WriteSingleRegister, 0)
        Friend EEPROMrestartTask As New VarUshort(100, 12, Cmd_enum.WriteSingleRegister, 0)
        Friend RestartOutTask As New VarUshort(100, 13, Cmd_enum.WriteSingleRegister, 0)
        Friend InSensLimitReset As New VarUshort(100, 14, Cmd_enum.WriteSingleRegister, 0)
        Friend OutFsRestore As New VarUshort(100, 15, Cmd_enum.WriteSingleRegister, 0)
        Friend OutFsStore As New VarUshort(100, 16, Cmd_enum.WriteSingleRegister, 0)

        ''' <summary>
        ''' Writes ID command to the corresponding Module
        ''' </summary>
        ''' <returns>true if successfully completed, false otherwise</returns>
        Public Function WriteId() As Boolean
            ' The If and Return pair passes through the Boolean from Id.Write unchanged. The other
            ' command methods below follow the same pattern.
            If Not Id.Write(addrSlave) Then Return False

            Return True
        End Function
        Public Function WriteCommonCfg() As Boolean
            If Not CommonCfg.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteTag() As Boolean
            If Not Tag.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteInCfg() As Boolean

            If Not InCfg.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteInCalib() As Boolean
            If Not InCalib.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteOutCfg() As Boolean
            If Not OutCfg.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteOutCalib() As Boolean
            If Not OutCalib.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteAlrmCfg() As Boolean
            If Not AlarmCfg.Write(addrSlave) Then Return False
            Return True
        End Function
        ''' <summary>
        ''' Sends only the AllParams command variable; it does not call the group Write methods of
        ''' ConfigData or CalibData.
        ''' </summary>
        Public Function WriteAllParams() As Boolean
            If Not AllParams.Write(addrSlave) Then Return False
            Return True
        End Function
        ''' <summary>
        ''' Like every method in this class, this is one bus write, and its result comes straight
        ''' from EEPROMselfTest.Write.
        ''' </summary>
        Public Function WriteEEPROMselfTest() As Boolean
            If Not EEPROMselfTest.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteEEPROMrestartTask() As Boolean
            If Not EEPROMrestartTask.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteRestartOutTask() As Boolean
            If Not RestartOutTask.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteInSensLimitReset() As Boolean
            If Not InSensLimitReset.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteOutFsRestore() As Boolean
            If Not OutFsRestore.Write(addrSlave) Then Return False
            Return True
        End Function
        Public Function WriteOutFsStore() As Boolean
            If Not OutFsStore.Write(addrSlave) Then Return False
            Return True
        End Function


    End Class

    ''' <summary>
    ''' Holds a single VarTag at 400, so Read, Write and the two file methods each touch only ChTag.
    ''' The second constructor argument is passed as the string CStr(0).
    ''' </summary>
    Friend Class TagData
        Public ChTag As New VarTag(400, CStr(0), Cmd_enum.ReadInputRegisters, 0)


        ''' <summary>
        ''' Reads all the variables of the corresponding Module to the computer memory using the serial port
        ''' </summary>
        ''' <returns>true if read was successfully made, false otherwise</returns>
        Public Function Read() As Boolean
            ' Because there is only one variable, a False result here means nothing in this group
            ' was refreshed.
            If Not ChTag.Read(addrSlave) Then Return False

            Return True
        End Function

        ''' <summary>
        ''' Write all the variables from the computer memory back to the corresponding Module using the serial port
        ''' </summary>
        ''' <returns>true if write was successfully made, false otherwise</returns>
        Public Function Write() As Boolean
            If Not ChTag.Write(addrSlave) Then Return False

            Return True
        End Function
        ''' <summary>
        ''' An exception from ChTag is caught and returned as False. When a stream holds both
        ''' groups, this call must come at the same point relative to ConfigData.ReadFromFile as
        ''' WriteToFile did relative to ConfigData.WriteToFile, or each group reads the other's
        ''' bytes.
        ''' </summary>
        Public Function ReadFromFile(ByVal br As System.IO.BinaryReader) As Boolean
            Try
                ChTag.ReadFromFile(br)
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function
        ''' <summary>
        ''' Writes ChTag at the writer's current position. The caller decides where the tag sits in
        ''' the stream relative to the configuration data and must read it back in that same order.
        ''' </summary>
        Public Function WriteToFile(ByVal bw As System.IO.BinaryWriter) As Boolean
            Try
                ChTag.WriteToFile(bw)
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function
    End Class


End Class
